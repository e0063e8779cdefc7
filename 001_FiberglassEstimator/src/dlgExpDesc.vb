''' <summary>
''' Dialog that shows one local documentation page. Load reads the topic number from intExpDesc and
''' the install folder from appl_path, both set outside this class. DocumentCompleted reads
''' intExpDesc again each time a page loads, so the caller must set it before showing the dialog and
''' keep it unchanged while the dialog is open.
''' </summary>
Public Class dlgExpDesc

    ''' <summary>
    ''' Setting DialogResult is enough to end a modal ShowDialog with OK. The Close call also closes
    ''' the form when it was opened with Show.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub dlgExpDesc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The Designer already makes both buttons visible. They are set visible again here so that
        ' only topic 101 below ends up hiding them.
        Me.btnPrint.Visible = True
        Me.btnPreview.Visible = True

        Dim appPath As String = "file://" + appl_path + "\documentation\"
        Dim strFileName As String : strFileName = ""
        ' Each topic number selects a file name and a fixed window title. The title comes from the
        ' literal here, not from the page, so renaming an htm title does not change the caption.
        ' Topics 11 to 58 follow the Desc_N.htm pattern, while 8, 9, 10, 100 and 101 use named
        ' files.
        Select Case intExpDesc
            ' Topic 8 is one of the four topics whose Back button depends on the page title.
            ' DocumentCompleted expects this page's own title to be "Questionable Claims".
            Case 8          ' questionable claims
                strFileName = "questionable_claims.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Questionable Claims"
            Case 9
                strFileName = "Boat Terminology.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Boat Terminology"
            Case 10
                strFileName = "Estimating.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Estimating"
            Case 11
                strFileName = "Desc_11.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Color Match"
            Case 12
                strFileName = "Desc_12.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Gel Coating"
            Case 13
                strFileName = "Desc_13.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Paint Refinish"
            Case 14
                strFileName = "Desc_14.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Wet Sand & Buff - Gel Coat"
            Case 15
                strFileName = "Desc_15.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Clear Coat"
            Case 16
                strFileName = "Desc_16.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Metal Flake"
            ' DocumentCompleted checks the loaded title against "Explanation of Nonskid" for this
            ' topic. If Desc_17.htm has any other title, Back shows on the first load.
            Case 17
                strFileName = "Desc_17.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Nonskid"

            Case 18
                strFileName = "Desc_18.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Gel / Paint Materials"
            Case 19
                strFileName = "Desc_19.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Fiberglass Repair Materials"
            Case 20
                strFileName = "Desc_20.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Fiberglass Repair"
            Case 21
                strFileName = "Desc_21.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Backing Patch"
            Case 22
                strFileName = "Desc_22.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Laminating Inside"
            Case 23
                strFileName = "Desc_23.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Fill and Sand"
            Case 24
                strFileName = "Desc_24.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Repair Complexity"
            ' For topic 25, DocumentCompleted expects the title "Explanation of How to Measure
            ' Refinish or Stripes Area". Editing that htm title will make Back appear on the first
            ' load.
            Case 25
                strFileName = "Desc_25.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "How to measure"
            ' For topic 26, DocumentCompleted expects the title "Explanation of How to Measure
            ' Broken Glass", and the same rule on editing the title applies.
            Case 26
                strFileName = "Desc_26.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Help determine broken area"
            ' Numbers 27 and 28 have no case, so they fall to Case Else along with every other
            ' unlisted value.
            Case 29
                strFileName = "Desc_29.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Measuring Sand & Buff"
            Case 30
                strFileName = "Desc_30.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Measuring Broken and Surface Damage"
            Case 31
                strFileName = "Desc_31.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Bottom Paint Materials"
            Case 32
                strFileName = "Desc_32.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "How to Measure Fill & Sand"
            Case 33
                strFileName = "Desc_33.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Less Complex and More Complex Hours"
            Case 34
                strFileName = "Desc_34.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Wet Sand & Buff - Refinish"
            Case 35
                strFileName = "Desc_35.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Boat Hull Bottom"
            Case 36
                strFileName = "Desc_36.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Multiple Cracks"
            Case 37
                strFileName = "Desc_37.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Multiple Chips or Gouges"
            Case 38
                strFileName = "Desc_38.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Inside Cockpit or Cabin"
            Case 39
                strFileName = "Desc_39.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Bottom Paint"
            Case 40
                strFileName = "Desc_40.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Vinyl Stripes"
            Case 41
                strFileName = "Desc_41.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "How to Measure Vinyl Stripes"
            Case 42
                strFileName = "Desc_42.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "R&R Stripes Materials"
            Case 43
                strFileName = "Desc_43.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Measure Alum/Sheet Metal"
            Case 44
                strFileName = "Desc_44.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Measure Core Damage"
            Case 45
                strFileName = "Desc_45.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Re-Flake all Colors"
            Case 46
                strFileName = "Desc_46.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Re-clear entire repair"
            Case 47
                strFileName = "Desc_47.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Number of Colors to Re-Flake"
            Case 48
                strFileName = "Desc_48.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Dented Aluminum and Sheet Metal"
            Case 49
                strFileName = "Desc_49.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Repair Materials"
            Case 50
                strFileName = "Desc_50.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Gel and Paint Complexity"


            Case 51
                strFileName = "Desc_51.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Multiple Small Chips & Gouges"
            Case 52
                strFileName = "Desc_52.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Multiple Small Fiberglass Repairs"
            Case 53
                strFileName = "Desc_53.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Chips or gouges up to 2 inches in diameter"
            Case 54
                strFileName = "Desc_54.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Chips or gouges up to 4 inches in diameter"
            Case 55
                strFileName = "Desc_55.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Fiberglass Repairs up to 1 inch in diameter"
            Case 56
                strFileName = "Desc_56.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Fiberglass Repairs up to 2 inches in diameter"
            Case 57
                strFileName = "Desc_57.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Number of Solid or Metallic Colors"
            Case 58
                strFileName = "Desc_58.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Blending to Match"
            Case 100
                strFileName = "scratches.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Scratches"

            ' Topic 101 is the only topic that hides printing. Both print buttons stay hidden for
            ' the whole session, even after the user follows links to other pages.
            Case 101
                strFileName = "Boat Labor.htm"
                Me.wbExpDesc.Navigate(appPath & strFileName)
                Me.Text = "Labor Times"
                Me.btnPrint.Visible = False
                Me.btnPreview.Visible = False
            ' Any unmapped number, including 0, 1 to 7, 27, 28 and values above 58 other than 100
            ' and 101, closes the form during Load. The user never sees a page, and this path
            ' never reaches the OK result set by the Close button.
            Case Else
                Me.Close()
        End Select

    End Sub

    ''' <summary>
    ''' Print sends whatever document is currently loaded to the printer, which may be a linked page
    ''' rather than the topic page. The WebBrowser uses its current print settings.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Me.wbExpDesc.Print()
    End Sub

    ''' <summary>
    ''' GoBack moves one step back in the browser history. Hiding Back assumes that one step reaches
    ''' the topic page. If the user went several links deep, DocumentCompleted shows Back again when
    ''' the earlier page loads, because its title still differs.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Me.wbExpDesc.GoBack()
        Me.btnBack.Visible = False
    End Sub

    ''' <summary>
    ''' The preview covers the page currently shown, the same one Print would use.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Me.wbExpDesc.ShowPrintPreviewDialog()
    End Sub

    ''' <summary>
    ''' This handler decides whether the user has left the topic page by comparing the loaded
    ''' DocumentTitle with the expected title for that topic. For example, with topic 17, a link to
    ''' a page titled "Gel Coat" fails the match, so Back becomes visible. Only topics 8, 17, 25 and
    ''' 26 can ever show Back. Every other topic always reaches the final line and keeps Back
    ''' hidden, even after following links.
    ''' </summary>
    Private Sub wbExpDesc_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wbExpDesc.DocumentCompleted
        ' Both sides of the non-short-circuit And are evaluated, but neither has side effects.
        ' Return skips the final line so the button stays shown.
        If intExpDesc = 8 And Me.wbExpDesc.DocumentTitle <> "Questionable Claims" Then
            Me.btnBack.Visible = True
            Return
        End If
        If intExpDesc = 17 And Me.wbExpDesc.DocumentTitle <> "Explanation of Nonskid" Then
            Me.btnBack.Visible = True
            Return
        End If
        If intExpDesc = 25 And Me.wbExpDesc.DocumentTitle <> "Explanation of How to Measure Refinish or Stripes Area" Then
            Me.btnBack.Visible = True
            Return
        End If
        If intExpDesc = 26 And Me.wbExpDesc.DocumentTitle <> "Explanation of How to Measure Broken Glass" Then
            Me.btnBack.Visible = True
            Return
        End If
        ' The page matches its topic's expected title, or the topic is not one of the four
        ' checked. Back is hidden, which also undoes a Back shown on an earlier page once the user
        ' returns.
        Me.btnBack.Visible = False
    End Sub
End Class
