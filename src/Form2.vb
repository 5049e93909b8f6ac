''' <summary>
''' Shows the current page's HTML from Form1's browser in a text box when the form loads.
''' </summary>
Public Class Form2

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = Form1.WebBrowser.DocumentText
    End Sub
End Class
