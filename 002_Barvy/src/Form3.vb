''' <summary>
''' Checks the typed text against the trimmed Heslo setting: a match opens a new Form1 and hides
''' this form, while a mismatch shows a message and ends the program.
''' </summary>
Public Class Form3

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text = Trim(My.Settings.Heslo) Then
            Dim frm As New Form1
            frm.Show()
            GoTo 1
        End If



        MsgBox("Heslo neni správně")
        End

1:      Me.Hide()

    End Sub

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
End Class
