''' <summary>
''' Shows a label with the program name and, on the next line, the application's assembly version.
''' </summary>
Public Class About

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "EltaTor Web Browser" & vbCrLf & "Version " & My.Application.Info.Version.ToString
    End Sub
End Class
