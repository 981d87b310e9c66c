Public Class Form2


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SaveMyFile()
    End Sub
    Public Sub SaveMyFile()
        Dim sfd As New SaveFileDialog()
        '   This line will set the default extension if the user does not add the extension.  
        sfd.DefaultExt = "*.rtf"
        '   This line will only show files of the type specified in the filter.  
        sfd.Filter = "RTF Files|*.rtf"
        ' This line will show the dialog box and check that the user clicks the OK button.  
        If sfd.ShowDialog() = DialogResult.OK And sfd.FileName.Length > 0 Then
            Me.RichTextBox1.SaveFile(sfd.FileName, RichTextBoxStreamType.RichText)
        End If
    End Sub


    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Protected Overrides Sub OnClosed(ByVal e As System.EventArgs)
    End Sub
End Class
