Imports System.IO
Imports System.Drawing
Imports Obretec.PDFOneCreate

Partial Public Class PrintWS
    ''' <summary>
    ''' Draws the header of the current estimate page using the class-level page, fonts, margins and
    ''' ws fields, and leaves the shared y at the first free row below it. Every call increments
    ''' pageNbr, so it must run exactly once per page. When pageNbr comes out as 1, it draws the
    ''' full first-page header: customer, item, comments, insurance and repair facility. On any
    ''' later page it draws only the company block, the right-hand estimate column and a single
    ''' customer line.
    ''' </summary>
    Private Sub PrintFinalEstHeading()
        'Print company info at the top of the estimate
        Dim splitChar() As Char
        Dim splitSentence() As String
        Dim j As Integer
        Dim nextPrint As Rectangle
        Dim commentX As Integer
        Dim customerY As Integer
        Dim insY As Integer
        ' Stays at its default 0 unless a comment is wrapped, so it never wins the depth
        ' comparison made after the customer and item columns when there is no comment.
        Dim commentY As Integer
        Dim logo As Bitmap
        ' Comments are broken into words on single spaces only, so tabs and line breaks stay
        ' inside a word.
        splitChar = {" "c}

        'Print company Logo
        nextPrint.X = leftMargin
        ' The logo occupies the top-left corner, on the same top row where the centered company
        ' block and the right-hand column start.
        nextPrint.Y = topMargin
        If File.Exists(My.Settings.LOGO) Then 'print logo on estimate
            logo = Image.FromFile(My.Settings.LOGO)
            ' The rectangle takes the image's own size only when it fits within 150 wide and 75
            ' high, as PhysicalDimension reports them; And does not short-circuit, so both tests
            ' are always evaluated.
            If logo.PhysicalDimension.Height <= 75 And logo.PhysicalDimension.Width <= 150 Then
                nextPrint.Height = logo.PhysicalDimension.Height
                nextPrint.Width = logo.PhysicalDimension.Width
            End If
            page.DrawImage(logo, nextPrint, True)
        End If

        lineText = Trim(My.Settings.COMPANY_NAME)
        If lineText <> "" Then
            ' The centered block starts at the top margin, and each line that is printed advances
            ' y by one lineHeight, so empty settings leave no blank row.
            y = topMargin
            textWidth = fontHelv.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            ' Centering puts the text at half the report width minus half the text width; for
            ' example leftMargin 36, rptWidth 540 and a 100-point name give x = 36 + 270 - 50 =
            ' 256.
            x = leftMargin + rptWidth / 2 - textWidth / 2
            page.WriteText(lineText, fontHelv_Bold, x, y)
            y += lineHeight
        End If
        lineText = Trim(My.Settings.ADDRESS_1)
        If lineText <> "" Then
            textWidth = fontHelv.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + rptWidth / 2 - textWidth / 2
            page.WriteText(lineText, fontHelv_Bold, x, y)
            y += lineHeight
        End If
        lineText = Trim(My.Settings.ADDRESS_2)
        If lineText <> "" Then
            textWidth = fontHelv.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + rptWidth / 2 - textWidth / 2
            page.WriteText(lineText, fontHelv_Bold, x, y)
            y += lineHeight
        End If
        ' Only CITY is trimmed and the separators are always added, so with all three settings
        ' empty the text is exactly a comma and three spaces, which the test below treats as
        ' nothing to print.
        lineText = Trim(My.Settings.CITY) & ", " & My.Settings.STATE & "  " & My.Settings.ZIP_CODE
        If lineText <> ",   " Then
            textWidth = fontHelv.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + rptWidth / 2 - textWidth / 2
            page.WriteText(lineText, fontHelv_Bold, x, y)
            y += lineHeight
        End If
        lineText = My.Settings.PHONE
        If lineText <> "" Then
            ' The label is added only after the emptiness test, so a blank PHONE prints no stray
            ' label; FAX and TAX_ID follow the same pattern.
            lineText = "Phone " & lineText
            textWidth = fontHelv.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + rptWidth / 2 - textWidth / 2
            page.WriteText(lineText, fontHelv_Bold, x, y)
            y += lineHeight
        End If
        lineText = My.Settings.FAX
        If lineText <> "" Then
            lineText = "Fax " & lineText
            textWidth = fontHelv.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + rptWidth / 2 - textWidth / 2
            page.WriteText(lineText, fontHelv_Bold, x, y)
            y += lineHeight
        End If
        lineText = My.Settings.WEBSITE
        If lineText <> "" Then
            textWidth = fontHelv.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + rptWidth / 2 - textWidth / 2
            page.WriteText(lineText, fontHelv_Bold, x, y)
            y += lineHeight
        End If
        lineText = My.Settings.TAX_ID
        If lineText <> "" Then
            lineText = "Tax ID " & lineText
            textWidth = fontHelv.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + rptWidth / 2 - textWidth / 2
            page.WriteText(lineText, fontHelv_Bold, x, y)
            y += lineHeight
        End If

        ' The right-hand column restarts at the top margin and is drawn beside the centered block,
        ' each row right-aligned to leftMargin + rptWidth.
        y = topMargin
        ' A supplement value of "00" gets no prefix; any other value, e.g. "02" on the third page,
        ' yields "Supplement - 02  Page: 3".
        If wsSupplement <> "00" Then
            lineText = "Supplement - " & wsSupplement
        Else
            lineText = ""
        End If
        ' The counter is advanced on every header, and its new value also selects between the
        ' first-page and later-page layouts further down.
        pageNbr += 1
        ' The "##0" pattern prints the number without padding, e.g. 7 as "7" and 12 as "12"; with
        ' no supplement the text starts with two spaces that count in its measured width.
        lineText = lineText & "  Page: " & Format(pageNbr, "##0")
        textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
        ' The measured width is subtracted from the right edge, so the text ends exactly at
        ' leftMargin + rptWidth.
        x = leftMargin + rptWidth - textWidth
        page.WriteText(lineText, fontHelv_9, x, y)
        y += lineHeight
        ' When wsEstNumber is Nothing, the Else adds a line on top of the step after the If, so
        ' the date lands one row lower than when the number is printed.
        If wsEstNumber IsNot Nothing Then
            lineText = "Estimate Number: " & wsEstNumber
            textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + rptWidth - textWidth
            page.WriteText(lineText, fontHelv_9, x, y)
        Else
            y += lineHeight
        End If
        y += lineHeight
        ' ToShortDateString follows the current culture, so the printed date format depends on the
        ' machine's regional settings.
        lineText = "Date: " & EstimateDate.ToShortDateString
        textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
        x = leftMargin + rptWidth - textWidth
        page.WriteText(lineText, fontHelv_9, x, y)
        ' The inspection site and email rows appear only when they have values; when either is
        ' absent, every row below it moves up by one.
        If wsCustInspection <> "" Then
            y += lineHeight
            lineText = "Inspection Site: " & wsCustInspection
            textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + rptWidth - textWidth
            page.WriteText(lineText, fontHelv_9, x, y)
        End If
        y += lineHeight
        ' This row is always printed, even when CONTACT_NAME is empty, in which case only the
        ' label appears.
        lineText = "Damage Assessed By: " & My.Settings.CONTACT_NAME
        textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
        x = leftMargin + rptWidth - textWidth
        page.WriteText(lineText, fontHelv_9, x, y)
        If My.Settings.EMAIL <> "" Then
            y += lineHeight
            lineText = "Email: " & My.Settings.EMAIL
            textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + rptWidth - textWidth
            page.WriteText(lineText, fontHelv_9, x, y)
        End If
        ' A missing invoice number still advances y, so the estimate type row lands on the same
        ' row whether or not an invoice number is printed.
        If wsInvNumber IsNot Nothing Then
            y += lineHeight
            lineText = "Invoice Number: " & wsInvNumber
            textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + rptWidth - textWidth
            page.WriteText(lineText, fontHelv_9, x, y)
        Else
            y += lineHeight
        End If
        y += lineHeight
        ' The type code decides which box is checked, and the boxes always appear in Retail,
        ' Warranty, Internal order. Any other code, including an empty one, yields an empty string
        ' that measures zero width and writes nothing visible.
        Select Case wsCustRIW
            Case "R"
                lineText = "[X] Retail  [  ] Warranty  [  ] Internal"
            Case "I"
                lineText = "[  ] Retail  [  ] Warranty  [X] Internal"
            Case "W"
                lineText = "[  ] Retail  [X] Warranty  [  ] Internal"
            Case Else
                lineText = ""
        End Select
        textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
        x = leftMargin + rptWidth - textWidth
        page.WriteText(lineText, fontHelv_9, x, y)
        ' The divider sits at a fixed 9.5 line heights below the top margin, whatever the columns
        ' above used, so y is reset rather than continued. The centered block uses at most eight
        ' rows and the right column at most nine, all above it.
        y = topMargin + lineHeight * 9 + lineHeight / 2
        page.DrawLine(leftMargin, y, leftMargin + rptWidth, y)

        ' Later pages show only the customer name under the divider and leave y at topMargin + 12
        ' line heights for the page body; the rest of this method runs only for the first page.
        If pageNbr > 1 Then
            y = topMargin + lineHeight * 10
            lineText = "Customer: " & wsCustName
            x = leftMargin
            page.WriteText(lineText, fontHelv_Bold, x, y)
            y += lineHeight * 2
            Exit Sub
        End If

        ' The three column headings share one row just below the divider: customer at the left
        ' margin, item info at the column boundary used by the item rows, and comments
        ' right-aligned.
        y = topMargin + lineHeight * 10
        lineText = "Customer"
        x = leftMargin
        page.WriteText(lineText, fontHelv_Bold_Undl, x, y)
        lineText = "Repair Item Info."
        ' This x, the report's center minus two indents, is the boundary the item rows align
        ' against: their labels end here and their values start here.
        x = leftMargin + rptWidth / 2 - (indent * 2)
        page.WriteText(lineText, fontHelv_Bold_Undl, x, y)
        lineText = "Comments/Additional Info."
        textWidth = fontHelv_Bold_Undl.GetTextWidth(lineText, PDFMeasurementUnit.Points)
        x = leftMargin + (rptWidth - textWidth)
        page.WriteText(lineText, fontHelv_Bold_Undl, x, y)

        'Print customer info
        y += lineHeight
        ' Saves the first data row so the item column, drawn after the whole customer column,
        ' starts level with the customer name; from then on customerY tracks the item column, not
        ' the customer one.
        customerY = y
        lineText = wsCustName
        x = leftMargin
        page.WriteText(lineText, fontHelv_9, x, y)
        If wsCustComment <> "" Then
            ' StringSplitOptions.None keeps empty entries, so runs of spaces survive: "a  b"
            ' splits into "a", "" and "b" and is rejoined as "a  b".
            splitSentence = wsCustComment.Split(splitChar, StringSplitOptions.None)
            commentY = y
            ' Comment lines may use the span from 20 indents right of the left margin to the right
            ' edge; with indent 10 and rptWidth 540, for example, that is 340 points.
            commentX = leftMargin + (indent * 20)
            lineText = splitSentence(0)
            ' This is a greedy wrap: words are appended while the candidate line, placed at
            ' commentX, still ends within the right edge. A single-word comment skips the loop and
            ' is written by the statements after it.
            For j = 1 To (UBound(splitSentence))
                If fontHelv_8.GetTextWidth(lineText & " " & splitSentence(j), PDFMeasurementUnit.Points) + commentX > leftMargin + rptWidth Then
                    ' The full line is written right-aligned, so it starts to the right of
                    ' commentX by the unused width; commentX is then reset for measuring the next
                    ' line.
                    commentX = leftMargin + rptWidth - fontHelv_8.GetTextWidth(lineText, PDFMeasurementUnit.Points)
                    page.WriteText(lineText, fontHelv_8, commentX, commentY)
                    commentX = leftMargin + (indent * 20)
                    ' Comment lines use the 8-point font and are spaced two units tighter than
                    ' normal rows.
                    commentY += (lineHeight - 2)
                    ' The word that did not fit starts the next line; a single word wider than the
                    ' whole span is still written alone, starting left of the usual comment
                    ' column.
                    lineText = splitSentence(j)
                Else
                    lineText = lineText & " " & splitSentence(j)
                End If
            Next
            commentX = leftMargin + rptWidth - fontHelv_8.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            page.WriteText(lineText, fontHelv_8, commentX, commentY)
        End If
        ' The customer's name takes the first data row, and the address rows follow from the next
        ' one.
        y += lineHeight


        If wsCustAddr1 <> "" Then
            lineText = wsCustAddr1
            x = leftMargin
            page.WriteText(lineText, fontHelv_9, x, y)
            y += lineHeight
        End If
        If wsCustAddr2 <> "" Then
            lineText = wsCustAddr2
            x = leftMargin
            page.WriteText(lineText, fontHelv_9, x, y)
            y += lineHeight
        End If
        ' The line is printed when any of the three parts is present, so a zip of 12345 alone
        ' prints as a comma, three spaces and 12345.
        If (wsCustCity <> "") Or (wsCustST <> "") Or (wsCustZipCode <> "") Then
            lineText = wsCustCity & ", " & wsCustST & "  " & wsCustZipCode
            x = leftMargin
            page.WriteText(lineText, fontHelv_9, x, y)
            y += lineHeight
        End If
        If wsCustPhoneHome <> "" Then
            lineText = "Home: " & wsCustPhoneHome
            x = leftMargin
            page.WriteText(lineText, fontHelv_9, x, y)
            y += lineHeight
        End If
        If wsCustPhoneWork <> "" Then
            lineText = "Work: " & wsCustPhoneWork
            x = leftMargin
            page.WriteText(lineText, fontHelv_9, x, y)
            y += lineHeight
        End If
        If wsCustPhoneCell <> "" Then
            lineText = "Cell: " & wsCustPhoneCell
            x = leftMargin
            page.WriteText(lineText, fontHelv_9, x, y)
            y += lineHeight
        End If
        ' The email row does not advance y, so y ends on the last row written, or on the empty row
        ' after it when there is no email.
        If wsCustEmail <> "" Then
            lineText = wsCustEmail
            x = leftMargin
            page.WriteText(lineText, fontHelv_9, x, y)
        End If

        'Print item info
        If wsCustYear <> "" Then
            ' Each item row right-aligns its label against the column boundary and left-aligns its
            ' value from it, on the row held in customerY, so absent fields leave no gap.
            lineText = "Year: "
            textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + rptWidth / 2 - (indent * 2 + textWidth)
            page.WriteText(lineText, fontHelv_9, x, customerY)
            lineText = wsCustYear
            x = leftMargin + rptWidth / 2 - (indent * 2)
            page.WriteText(lineText, fontHelv_9, x, customerY)
            customerY += lineHeight
        End If
        If wsCustMake <> "" Then
            lineText = "Make: "
            textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + rptWidth / 2 - (indent * 2 + textWidth)
            page.WriteText(lineText, fontHelv_9, x, customerY)
            lineText = wsCustMake
            x = leftMargin + rptWidth / 2 - (indent * 2)
            page.WriteText(lineText, fontHelv_9, x, customerY)
            customerY += lineHeight
        End If
        If wsCustModel <> "" Then
            lineText = "Model: "
            textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + rptWidth / 2 - (indent * 2 + textWidth)
            page.WriteText(lineText, fontHelv_9, x, customerY)
            lineText = wsCustModel
            x = leftMargin + rptWidth / 2 - (indent * 2)
            page.WriteText(lineText, fontHelv_9, x, customerY)
            customerY += lineHeight
        End If
        If wsCustColor <> "" Then
            lineText = "Color: "
            textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + rptWidth / 2 - (indent * 2 + textWidth)
            page.WriteText(lineText, fontHelv_9, x, customerY)
            lineText = wsCustColor
            x = leftMargin + rptWidth / 2 - (indent * 2)
            page.WriteText(lineText, fontHelv_9, x, customerY)
            customerY += lineHeight
        End If
        If wsCustMileage <> "" Then
            lineText = "Mileage/Hours: "
            textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + rptWidth / 2 - (indent * 2 + textWidth)
            page.WriteText(lineText, fontHelv_9, x, customerY)
            lineText = wsCustMileage
            x = leftMargin + rptWidth / 2 - (indent * 2)
            page.WriteText(lineText, fontHelv_9, x, customerY)
            customerY += lineHeight
        End If
        If wsCustCondition <> "" Then
            lineText = "Condition: "
            textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + rptWidth / 2 - (indent * 2 + textWidth)
            page.WriteText(lineText, fontHelv_9, x, customerY)
            lineText = wsCustCondition
            x = leftMargin + rptWidth / 2 - (indent * 2)
            page.WriteText(lineText, fontHelv_9, x, customerY)
            customerY += lineHeight
        End If
        If wsCustIDNum <> "" Then
            lineText = "Hull #/VIN: "
            textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + rptWidth / 2 - (indent * 2 + textWidth)
            page.WriteText(lineText, fontHelv_9, x, customerY)
            lineText = wsCustIDNum
            x = leftMargin + rptWidth / 2 - (indent * 2)
            page.WriteText(lineText, fontHelv_9, x, customerY)
            customerY += lineHeight
        End If
        ' The last item row does not advance customerY, matching how the customer column ends on
        ' its email row.
        If wsCustMCLicense <> "" Then
            lineText = "Reg/Lic: "
            textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + rptWidth / 2 - (indent * 2 + textWidth)
            page.WriteText(lineText, fontHelv_9, x, customerY)
            lineText = wsCustMCLicense & "  " & wsCustMCLicenseState
            x = leftMargin + rptWidth / 2 - (indent * 2)
            page.WriteText(lineText, fontHelv_9, x, customerY)
        End If

        ' y becomes the deepest of the customer, item and comment columns, so the divider below
        ' clears whichever ran longest.
        If customerY > y Then y = customerY
        If commentY > y Then y = commentY

        ' One and a half rows of space come before the full-width divider, and the insurance
        ' section starts half a row below it.
        y = y + (lineHeight + lineHeight / 2)
        page.DrawLine(leftMargin, y, leftMargin + rptWidth, y)

        'Print Insurance Info heading
        y = y + lineHeight / 2
        lineText = "Insurance Info"
        ' Insurance labels end and values start at three indents right of the left margin, the
        ' same x as this heading, which therefore sits over the values.
        x = leftMargin + (indent * 3)
        page.WriteText(lineText, fontHelv_Bold_Undl, x, y)
        ' The repair facility heading depends on wsRFacNum alone, while each facility row below is
        ' printed on its own field, so rows can appear without the heading.
        If wsRFacNum <> "" Then
            lineText = "Repair Facility"
            x = leftMargin + (indent * 18)
            page.WriteText(lineText, fontHelv_Bold_Undl, x, y)
        End If

        'Print insurance
        y = y + lineHeight
        ' insY follows the insurance column while y follows the repair facility column; both begin
        ' on the same row and are reconciled once both are drawn.
        insY = y
        If wsInsCompany <> "" Then
            ' Labels are right-aligned, so their trailing space separates them from the value:
            ' "Name: " ends exactly where the company name begins.
            lineText = "Name: "
            textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + (indent * 3) - textWidth
            page.WriteText(lineText, fontHelv_9, x, insY)
            lineText = wsInsCompany
            x = leftMargin + (indent * 3)
            page.WriteText(lineText, fontHelv_9, x, insY)
            insY += lineHeight
        End If
        If wsInsPolicy <> "" Then
            lineText = "Policy #: "
            textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + (indent * 3) - textWidth
            page.WriteText(lineText, fontHelv_9, x, insY)
            lineText = wsInsPolicy
            x = leftMargin + (indent * 3)
            page.WriteText(lineText, fontHelv_9, x, insY)
            insY += lineHeight
        End If
        If wsInsClaimNum <> "" Then
            lineText = "Claim #: "
            textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + (indent * 3) - textWidth
            page.WriteText(lineText, fontHelv_9, x, insY)
            lineText = wsInsClaimNum
            x = leftMargin + (indent * 3)
            page.WriteText(lineText, fontHelv_9, x, insY)
            insY += lineHeight
        End If
        If wsInsFileNbr <> "" Then
            lineText = "File #: "
            textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + (indent * 3) - textWidth
            page.WriteText(lineText, fontHelv_9, x, insY)
            lineText = wsInsFileNbr
            x = leftMargin + (indent * 3)
            page.WriteText(lineText, fontHelv_9, x, insY)
            insY += lineHeight
        End If
        If wsInsDateOfLoss <> "" Then
            lineText = "Date of Loss: "
            textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + (indent * 3) - textWidth
            page.WriteText(lineText, fontHelv_9, x, insY)
            lineText = wsInsDateOfLoss
            x = leftMargin + (indent * 3)
            page.WriteText(lineText, fontHelv_9, x, insY)
            insY += lineHeight
        End If
        If wsInsTypeOfLoss <> "" Then
            lineText = "Type of Loss: "
            textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + (indent * 3) - textWidth
            page.WriteText(lineText, fontHelv_9, x, insY)
            lineText = wsInsTypeOfLoss
            x = leftMargin + (indent * 3)
            page.WriteText(lineText, fontHelv_9, x, insY)
            insY += lineHeight
        End If
        If wsInsAgent <> "" Then
            lineText = "Agent: "
            textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + (indent * 3) - textWidth
            page.WriteText(lineText, fontHelv_9, x, insY)
            lineText = wsInsAgent
            x = leftMargin + (indent * 3)
            page.WriteText(lineText, fontHelv_9, x, insY)
            insY += lineHeight
        End If
        If wsInsAPhone <> "" Then
            lineText = "Phone: "
            textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + (indent * 3) - textWidth
            page.WriteText(lineText, fontHelv_9, x, insY)
            lineText = wsInsAPhone
            x = leftMargin + (indent * 3)
            page.WriteText(lineText, fontHelv_9, x, insY)
            insY += lineHeight
        End If
        If wsInsAFax <> "" Then
            lineText = "Fax: "
            textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + (indent * 3) - textWidth
            page.WriteText(lineText, fontHelv_9, x, insY)
            lineText = wsInsAFax
            x = leftMargin + (indent * 3)
            page.WriteText(lineText, fontHelv_9, x, insY)
            insY += lineHeight
        End If
        If wsInsAEmail <> "" Then
            lineText = "Email: "
            textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + (indent * 3) - textWidth
            page.WriteText(lineText, fontHelv_9, x, insY)
            lineText = wsInsAEmail
            x = leftMargin + (indent * 3)
            page.WriteText(lineText, fontHelv_9, x, insY)
            insY += lineHeight
        End If
        If wsInsClaimRep <> "" Then
            lineText = "Claim Rep: "
            textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + (indent * 3) - textWidth
            page.WriteText(lineText, fontHelv_9, x, insY)
            lineText = wsInsClaimRep
            x = leftMargin + (indent * 3)
            page.WriteText(lineText, fontHelv_9, x, insY)
            insY += lineHeight
        End If
        ' The agent and the claim rep each get their own phone, fax and email rows with identical
        ' labels, distinguished only by the name row they follow.
        If wsInsCRPhone <> "" Then
            lineText = "Phone: "
            textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + (indent * 3) - textWidth
            page.WriteText(lineText, fontHelv_9, x, insY)
            lineText = wsInsCRPhone
            x = leftMargin + (indent * 3)
            page.WriteText(lineText, fontHelv_9, x, insY)
            insY += lineHeight
        End If
        If wsInsCRFax <> "" Then
            lineText = "Fax: "
            textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + (indent * 3) - textWidth
            page.WriteText(lineText, fontHelv_9, x, insY)
            lineText = wsInsCRFax
            x = leftMargin + (indent * 3)
            page.WriteText(lineText, fontHelv_9, x, insY)
            insY += lineHeight
        End If
        ' The last insurance row does not advance insY.
        If wsInsCREmail <> "" Then
            lineText = "Email: "
            textWidth = fontHelv_9.GetTextWidth(lineText, PDFMeasurementUnit.Points)
            x = leftMargin + (indent * 3) - textWidth
            page.WriteText(lineText, fontHelv_9, x, insY)
            lineText = wsInsCREmail
            x = leftMargin + (indent * 3)
            page.WriteText(lineText, fontHelv_9, x, insY)
        End If

        'Print repair facility info
        If (wsRFacName <> "") Then
            ' The facility column starts 18 indents right of the left margin, under its heading,
            ' and advances the shared y directly.
            lineText = wsRFacName
            x = leftMargin + (indent * 18)
            page.WriteText(lineText, fontHelv_9, x, y)
            y += lineHeight
        End If
        If (wsRFacAddr1 <> "") Then
            lineText = wsRFacAddr1
            x = leftMargin + (indent * 18)
            page.WriteText(lineText, fontHelv_9, x, y)
            y += lineHeight
        End If
        If (wsRFacAddr2 <> "") Then
            lineText = wsRFacAddr2
            x = leftMargin + (indent * 18)
            page.WriteText(lineText, fontHelv_9, x, y)
            y += lineHeight
        End If
        If (wsRFacCity <> "") Or (wsRFacST <> "") Or (wsRFacZipCode <> "") Then
            lineText = wsRFacCity & ", " & wsRFacST & "  " & wsRFacZipCode
            x = leftMargin + (indent * 18)
            page.WriteText(lineText, fontHelv_9, x, y)
            y += lineHeight
        End If
        If (wsRFacPhone <> "") Then
            lineText = "Phone: " & wsRFacPhone
            x = leftMargin + (indent * 18)
            page.WriteText(lineText, fontHelv_9, x, y)
            y += lineHeight
        End If
        If (wsRFacFax <> "") Then
            lineText = "Fax: " & wsRFacFax
            x = leftMargin + (indent * 18)
            page.WriteText(lineText, fontHelv_9, x, y)
            y += lineHeight
        End If
        If (wsRFacEmail <> "") Then
            lineText = wsRFacEmail
            x = leftMargin + (indent * 18)
            page.WriteText(lineText, fontHelv_9, x, y)
            y += lineHeight
        End If
        If (wsRFacContact <> "") Then
            lineText = "Contact: " & wsRFacContact
            x = leftMargin + (indent * 18)
            page.WriteText(lineText, fontHelv_9, x, y)
            y += lineHeight
        End If
        If (wsRFacLicense <> "") Then
            lineText = "License: " & wsRFacLicense
            x = leftMargin + (indent * 18)
            page.WriteText(lineText, fontHelv_9, x, y)
            y += lineHeight
        End If

        ' y becomes the lower of the two columns before the closing divider is drawn.
        If insY > y Then y = insY

        y = y + (lineHeight + lineHeight / 2)
        page.DrawLine(leftMargin, y, leftMargin + rptWidth, y)
        ' The half row after the divider leaves y at the first free row for the first page's body.
        y += lineHeight / 2
    End Sub

End Class
