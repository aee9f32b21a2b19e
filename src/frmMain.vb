Imports System.IO

Public Class frmMain

    ' Starts the total row that addItem adds after each drop; no dropped path starts so.
    Private Const totalRow As String = "     Total "

    'Drag Enter event
    Private Sub lstFiles_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstFiles.DragEnter

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            ' The drop still goes ahead after this warning.
            If (lstFiles.Items.Count) Then
                MessageBox.Show("First clear the window, and then try again." & vbNewLine & "Error may occur if list is non-empty !", "List is not empty", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

            ' Only file drops are accepted; None means DragDrop never runs for other data.
            e.Effect = DragDropEffects.Copy
        Else : e.Effect = DragDropEffects.None
        End If

    End Sub

    Private Sub lstFiles_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstFiles.DragDrop

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            Dim startTime As Date = Date.Now
            Dim startTicks As ULong = startTime.Ticks
            ' Sums whole KB per file, before any Mb conversion.
            Dim totalFileSize As Long = 0

            For Each filePath As String In DirectCast(e.Data.GetData(DataFormats.FileDrop), String())

                'Check the file's status
                If Not File.Exists(filePath) Then
                    ' Folders and missing paths get no row.
                    Continue For

                Else

                    Dim myNewItem As ListViewItem

                    'Get file size
                    Dim fileSize As Long = My.Computer.FileSystem.GetFileInfo(filePath).Length
                    ' Dividing gives a Double that is stored back in a Long, so sizes are whole
                    ' KB: 5,000,000 bytes is 4882.8, stored as 4883.
                    fileSize = fileSize / 1024

                    'Add to total size
                    totalFileSize += fileSize
                    Dim tag As Byte

                    If (fileSize > 1024) Then
                        ' 1 marks Mb, 0 marks Kb.
                        tag = 1
                        ' Again whole numbers: 4883 KB becomes 5 Mb.
                        fileSize = fileSize / 1024
                    Else : tag = 0
                    End If

                    fileSize = Math.Round(fileSize, 2, MidpointRounding.AwayFromZero)
                    myNewItem = lstFiles.Items.Add(filePath)

                    If (tag = 1) Then
                        myNewItem.SubItems.Add(fileSize & " Mb")
                    Else : myNewItem.SubItems.Add(fileSize & " Kb")
                    End If

                End If

            Next

            ''Here i write the info on the TextBox
            addItem(totalFileSize)
            Dim finishTime As Date = Date.Now
            Dim finishTicks As ULong = finishTime.Ticks
            ' Appended after addItem because addItem clears the log first.
            rtbLog.AppendText("Processing completed in " & TimeSpan.FromTicks(finishTicks - startTicks).TotalSeconds & " seconds [excluding drawing time].")
        End If

    End Sub

    ''Here i write the info on the TextBox
    Public Sub addItem(ByVal totalFileSize As Long)
        rtbLog.Clear()

        'Create xml document object.
        Dim doc As Xml.XmlDocument = New Xml.XmlDocument()

        'Load the Xml file.
        doc.LoadXml(My.Resources.fileListDB)

        'Disables the error view, some info is unattainable !
        On Error Resume Next

        'i = counts total files
        Dim i As Short

        ' Every file row is listed again on each drop; the total rows of earlier drops are skipped.
        ' Under On Error Resume Next, a failing statement is skipped and the loop goes on.
        For c As Integer = 0 To lstFiles.Items.Count - 1
            Dim fileName As String = lstFiles.Items(c).Text
            If fileName.StartsWith(totalRow) Then Continue For
            ' A file without an extension gets "", which matches no table.
            Dim fileExt As String = Path.GetExtension(lstFiles.Items(c).Text.ToLower()).TrimStart("."c)

            ' concat() keeps an apostrophe in the extension from ending the XPath string.
            Dim xpathQuery As String = "/list/table[ext = concat('" & fileExt.Replace("'", "', ""'"", '") & "', '')]/info"
            Dim nodes As Xml.XmlNodeList = doc.SelectNodes(xpathQuery)

            rtbLog.SelectionFont = New Font("Tahoma", 10.0F, FontStyle.Bold)
            rtbLog.AppendText(fileName & vbNewLine)

            ' No matching ext leaves this empty, so only the file name is printed.
            For Each node As System.Xml.XmlNode In nodes
                rtbLog.AppendText(node.InnerText & ".")
                rtbLog.AppendText(vbNewLine)
            Next node

            i += 1
            rtbLog.AppendText(vbNewLine)

        Next c

        'Add the no-of-files segment
        Dim item As ListViewItem = lstFiles.Items.Add(totalRow & i & " file(s).")

        If (totalFileSize > 1024) Then
            ' Rounded up: 3000 KB gives 2.93, shown as 3 Mb.
            totalFileSize = Math.Ceiling(CDec(totalFileSize / 1024))

            item.SubItems.Add(totalFileSize & " Mb [Rounded up]")

        Else : totalFileSize = Math.Round((totalFileSize), 2, MidpointRounding.ToEven)
            item.SubItems.Add(totalFileSize & " Kb")
        End If

    End Sub

    Private Sub btnAbout_Click() Handles btnAbout.Click
        frmAbout.Show()
    End Sub

    Private Sub btnCopy_Click() Handles btnCopy.Click
        ' Clipboard.SetText throws on an empty string.
        If rtbLog.TextLength > 0 Then
            Clipboard.SetText(rtbLog.Text)
        End If
    End Sub
    Private Sub cmsHideFile_Click() Handles cmsHideFile.Click
        Try
            ' The total rows added by addItem are no file paths, so they are skipped.
            ' A failure on one file stops the files after it.
            For i As Integer = 0 To (lstFiles.Items.Count - 2)
                If lstFiles.Items(i).Text.StartsWith(totalRow) Then Continue For
                System.IO.File.SetAttributes((lstFiles.Items(i).Text), System.IO.FileAttributes.Hidden)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error !", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmsSysHideFile_Click() Handles cmsSysHideFile.Click
        Try
            For i As Integer = 0 To (lstFiles.Items.Count - 2)
                If lstFiles.Items(i).Text.StartsWith(totalRow) Then Continue For
                System.IO.File.SetAttributes((lstFiles.Items(i).Text), (System.IO.FileAttributes.Hidden Or System.IO.FileAttributes.System))
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error !", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmsNormalFile_Click() Handles cmsNormalFile.Click
        Try
            For i As Integer = 0 To (lstFiles.Items.Count - 2)
                If lstFiles.Items(i).Text.StartsWith(totalRow) Then Continue For
                ' SetAttributes replaces every attribute, so this also clears read-only; Hidden
                ' alone does the same in the handlers above.
                System.IO.File.SetAttributes((lstFiles.Items(i).Text), System.IO.FileAttributes.Normal)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error !", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub btnHide_Click() Handles btnHide.Click, btnHide.MouseClick
        Me.cmsFileVisibility.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub btnClear_Click() Handles btnClear.Click
        lstFiles.Items.Clear()
        rtbLog.Clear()
    End Sub

End Class
