Public Class dlgPrtInfo

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Setting DialogResult before closing lets a caller that showed this dialog modally read
        ' OK as the result.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub dlgPrtInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim path As String, url As String

        ' The page loads asynchronously, so DocumentCompleted fires after Load returns and sets
        ' Back's visibility then.
        path = "file://" & appl_path & "\documentation\"
        url = "Print_Info.htm"
        wbPrtInfo.Navigate(path & url)
        Me.Text = "Print Information"

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        wbPrtInfo.Print()

    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click

        ' Back is hidden at once, and DocumentCompleted for the returned page then sets it again
        ' from that page's title.
        wbPrtInfo.GoBack()
        btnBack.Visible = False

    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        wbPrtInfo.ShowPrintPreviewDialog()

    End Sub

    Private Sub wbPrtInfo_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wbPrtInfo.DocumentCompleted

        ' Back appears whenever the loaded page's title is not "Print Info", as after following a
        ' link, and is hidden on a page with that title.
        If wbPrtInfo.DocumentTitle <> "Print Info" Then
            btnBack.Visible = True
        Else
            btnBack.Visible = False
        End If

    End Sub

End Class
