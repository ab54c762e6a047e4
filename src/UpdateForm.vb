''' <summary>
''' The designer partial builds the controls; this part only handles link clicks.
''' </summary>
Public Class UpdateForm

    ''' <summary>
    ''' Process.Start passes the URL to the shell, which opens the default browser.
    ''' </summary>
    Private Sub link_diabetu_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles link_diabetu.LinkClicked
        'URL
        Dim targetUrl As String = "http://updates.example/uberoidtool.php"
        'checks if the string starts with http
        If Not targetUrl = Nothing And targetUrl.StartsWith("http") Then
            'starts the default browser with the targeted url
            System.Diagnostics.Process.Start(targetUrl)
        Else
            MessageBox.Show("Item clicked: " & targetUrl)
        End If
    End Sub
End Class
