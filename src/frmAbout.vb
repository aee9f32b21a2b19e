''' <summary>
''' Shows the application's title and version from the assembly info when it loads, and closes on
''' OK.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load() Handles MyBase.Load
        Me.Text = "About " & My.Application.Info.Title
        lblTitle.Text = My.Application.Info.Title & vbNewLine & "Version " & My.Application.Info.Version.ToString()
    End Sub

    Private Sub btnOK_Click() Handles btnOK.Click
        Me.Close()
    End Sub

End Class
