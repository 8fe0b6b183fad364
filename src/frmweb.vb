''' <summary>
''' Form holding WebBrowser1; its Load and DocumentCompleted handlers are empty, so neither event
''' does any work here.
''' </summary>
Public Class frmweb

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

    End Sub

    Private Sub frmweb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
