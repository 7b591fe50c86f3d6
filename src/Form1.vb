''' <summary>
''' Looks up the text box's word in the embedded browser: double-clicking the box pastes clipboard
''' text in first, while the button searches the current text.
''' </summary>
Public Class Form1

    Private Sub txt_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt.DoubleClick
        Me.txt.Paste()
        ' The whole box text is sent, pasted or not, and EscapeDataString keeps spaces or
        ' ampersands from breaking the query.
        Me.web.Navigate("http://info.babylon.com/cgi-bin/info.cgi?word=" + Uri.EscapeDataString(Me.txt.Text) + "&layout=combo.html&lang=5&ot=1&n=")
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.web.Navigate("http://info.babylon.com/cgi-bin/info.cgi?word=" + Uri.EscapeDataString(Me.txt.Text) + "&layout=combo.html&lang=5&ot=1&n=")
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.btnOk.Select()
    End Sub
End Class
