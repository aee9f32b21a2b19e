<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.lstFiles = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.rtbLog = New System.Windows.Forms.RichTextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnAbout = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.btnHide = New System.Windows.Forms.Button()
        Me.cmsFileVisibility = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsHideFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsSysHideFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsNormalFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1.SuspendLayout()
        Me.cmsFileVisibility.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstFiles
        '
        Me.lstFiles.AllowDrop = True
        Me.lstFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lstFiles.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lstFiles.Dock = System.Windows.Forms.DockStyle.Top
        Me.lstFiles.FullRowSelect = True
        Me.lstFiles.GridLines = True
        Me.lstFiles.Location = New System.Drawing.Point(0, 0)
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.Size = New System.Drawing.Size(452, 114)
        Me.lstFiles.TabIndex = 5
        Me.lstFiles.UseCompatibleStateImageBehavior = False
        Me.lstFiles.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Filename"
        Me.ColumnHeader1.Width = 315
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Size"
        Me.ColumnHeader2.Width = 115
        '
        'rtbLog
        '
        Me.rtbLog.BackColor = System.Drawing.Color.White
        Me.rtbLog.DetectUrls = False
        Me.rtbLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbLog.Location = New System.Drawing.Point(0, 114)
        Me.rtbLog.Name = "rtbLog"
        Me.rtbLog.ReadOnly = True
        Me.rtbLog.Size = New System.Drawing.Size(452, 299)
        Me.rtbLog.TabIndex = 6
        Me.rtbLog.Text = ""
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btnAbout)
        Me.Panel1.Controls.Add(Me.btnClear)
        Me.Panel1.Controls.Add(Me.btnCopy)
        Me.Panel1.Controls.Add(Me.btnHide)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 413)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(452, 32)
        Me.Panel1.TabIndex = 7
        '
        'btnAbout
        '
        Me.btnAbout.Location = New System.Drawing.Point(341, 4)
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(79, 23)
        Me.btnAbout.TabIndex = 12
        Me.btnAbout.Text = "About"
        Me.btnAbout.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(238, 4)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(79, 23)
        Me.btnClear.TabIndex = 11
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnCopy
        '
        Me.btnCopy.Location = New System.Drawing.Point(32, 4)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(79, 23)
        Me.btnCopy.TabIndex = 9
        Me.btnCopy.Text = "Copy Info"
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'btnHide
        '
        Me.btnHide.Location = New System.Drawing.Point(135, 4)
        Me.btnHide.Name = "btnHide"
        Me.btnHide.Size = New System.Drawing.Size(79, 23)
        Me.btnHide.TabIndex = 10
        Me.btnHide.Text = "File Visibility"
        Me.btnHide.UseVisualStyleBackColor = True
        '
        'cmsFileVisibility
        '
        Me.cmsFileVisibility.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsHideFile, Me.cmsSysHideFile, Me.cmsNormalFile})
        Me.cmsFileVisibility.Name = "cmsFileVisibility"
        Me.cmsFileVisibility.Size = New System.Drawing.Size(162, 70)
        Me.cmsFileVisibility.Text = "File Visibility Level"
        '
        'cmsHideFile
        '
        Me.cmsHideFile.Name = "cmsHideFile"
        Me.cmsHideFile.Size = New System.Drawing.Size(161, 22)
        Me.cmsHideFile.Text = "Hide File"
        '
        'cmsSysHideFile
        '
        Me.cmsSysHideFile.Name = "cmsSysHideFile"
        Me.cmsSysHideFile.Size = New System.Drawing.Size(161, 22)
        Me.cmsSysHideFile.Text = "System Hide File"
        '
        'cmsNormalFile
        '
        Me.cmsNormalFile.Name = "cmsNormalFile"
        Me.cmsNormalFile.Size = New System.Drawing.Size(161, 22)
        Me.cmsNormalFile.Text = "Visible File"
        '
        'frmMain
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(452, 445)
        Me.Controls.Add(Me.rtbLog)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lstFiles)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "File Info "
        Me.Panel1.ResumeLayout(False)
        Me.cmsFileVisibility.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents rtbLog As System.Windows.Forms.RichTextBox
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents btnClear As System.Windows.Forms.Button
    Private WithEvents btnCopy As System.Windows.Forms.Button
    Private WithEvents btnHide As System.Windows.Forms.Button
    Private WithEvents cmsFileVisibility As System.Windows.Forms.ContextMenuStrip
    Private WithEvents cmsHideFile As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents cmsSysHideFile As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents cmsNormalFile As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents lstFiles As System.Windows.Forms.ListView
    Private WithEvents btnAbout As System.Windows.Forms.Button
    Private WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Private WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader

End Class
