Partial Public Class PrintWS
    ''' <summary>
    ''' Nine Helvetica fonts, created once in the constructor and shared by the drawing code; bold
    ''' comes from the Helvetica_Bold face and underline from the font style.
    ''' </summary>
    Dim fontHelv, fontHelv_Bold, fontHelv_Bold_Undl, fontHelv_Undl, _
            fontHelv_12, fontHelv_8, fontHelv_Bold_8, fontHelv_9, fontHelv_Bold_9
    Dim textWidth As Single
    Dim i As Integer
    ''' <summary>
    ''' PrintHeading writes to this page but never assigns it, so it must be set before the call.
    ''' </summary>
    Dim page As Obretec.PDFOneCreate.PDFPage

    Dim pageWidth As Single, pageHeight As Single, pageNbr As Integer = 0
    Dim rptWidth As Integer
    ''' <summary>
    ''' topMargin is the y of the title row; PrintHeading reads leftMargin and rptWidth without
    ''' setting them, so their values at call time fix every x position.
    ''' </summary>
    Dim leftMargin As Integer, topMargin As Integer = 18
    ''' <summary>
    ''' indent is the unit of the column grid: every column edge below is leftMargin plus a multiple
    ''' of indent.
    ''' </summary>
    Dim lineHeight As Integer = 10, indent As Integer = 18
    Dim lineText As String
    ''' <summary>
    ''' Shared drawing cursor; PrintHeading leaves y on the last heading row, the row the rule sits
    ''' under.
    ''' </summary>
    Dim x As Integer, y As Integer
    ''' <summary>
    ''' Set once the worksheet's options pages have begun, and the description that the next
    ''' option row of the current line prints at its left.
    ''' </summary>
    Dim optionsStarted As Boolean
    Dim optionDesc As String

    Sub New()
        fontHelv = New Obretec.PDFOneCreate.PDFFont(Obretec.PDFOneCreate.StdType1Font.Helvetica, _
                Obretec.PDFOneCreate.PDFFontStyle.Fill, 10)
        fontHelv_Bold = New Obretec.PDFOneCreate.PDFFont(Obretec.PDFOneCreate.StdType1Font.Helvetica_Bold, _
                Obretec.PDFOneCreate.PDFFontStyle.Fill, 10)
        fontHelv_Bold_Undl = New Obretec.PDFOneCreate.PDFFont(Obretec.PDFOneCreate.StdType1Font.Helvetica_Bold, _
                Obretec.PDFOneCreate.PDFFontStyle.Underline, 10)
        fontHelv_Undl = New Obretec.PDFOneCreate.PDFFont(Obretec.PDFOneCreate.StdType1Font.Helvetica, _
                Obretec.PDFOneCreate.PDFFontStyle.Underline, 10)
        fontHelv_12 = New Obretec.PDFOneCreate.PDFFont(Obretec.PDFOneCreate.StdType1Font.Helvetica, _
                Obretec.PDFOneCreate.PDFFontStyle.Fill, 12)
        fontHelv_8 = New Obretec.PDFOneCreate.PDFFont(Obretec.PDFOneCreate.StdType1Font.Helvetica, _
                Obretec.PDFOneCreate.PDFFontStyle.Fill, 8)
        fontHelv_Bold_8 = New Obretec.PDFOneCreate.PDFFont(Obretec.PDFOneCreate.StdType1Font.Helvetica_Bold, _
                Obretec.PDFOneCreate.PDFFontStyle.Fill, 8)
        fontHelv_9 = New Obretec.PDFOneCreate.PDFFont(Obretec.PDFOneCreate.StdType1Font.Helvetica, _
                Obretec.PDFOneCreate.PDFFontStyle.Fill, 9)
        fontHelv_Bold_9 = New Obretec.PDFOneCreate.PDFFont(Obretec.PDFOneCreate.StdType1Font.Helvetica_Bold, _
                Obretec.PDFOneCreate.PDFFontStyle.Fill, 9)
    End Sub

    ''' <summary>
    ''' Rows step down from topMargin: with topMargin 18 and lineHeight 10, the title and date are
    ''' at 18, the description at 38, the group titles at 58, Less/More at 70, the column names at
    ''' 80, and the rule at 92.
    ''' </summary>
    Private Sub PrintHeading()
        '  heading
        lineText = "Repair and Refinish Work Sheet"
        ' Centers the title across the report width: with leftMargin 36, rptWidth 540 and a width
        ' of 140, x = 36 + 200 = 236; assigning the Single result to the Integer x rounds it.
        textWidth = fontHelv_Bold_Undl.GetTextWidth(lineText, CType(4, Obretec.PDFOneCreate.PDFMeasurementUnit))
        x = leftMargin + (rptWidth - textWidth) / 2
        y = topMargin
        page.WriteText(lineText, fontHelv_Bold_Undl, x, y)
        '  date printed
        lineText = Format(Now, "Short Date")
        ' The date shares the title's y, so it sits at the left end of the title row.
        x = leftMargin
        page.WriteText(lineText, fontHelv, x, y)
        '  hull description
        lineText = wsDesc(0)
        x = leftMargin
        y = y + lineHeight * 2
        page.WriteText(lineText, fontHelv_Bold_Undl, x, y)
        lineText = "Labor Hours"
        ' Group titles are left-aligned: with indent 18, "Labor Hours" starts 288 past the margin
        ' and "Materials" starts 450 past it.
        x = leftMargin + indent * 16
        y = y + lineHeight * 2
        page.WriteText(lineText, fontHelv_12, x, y)
        lineText = "Materials"
        x = leftMargin + indent * 25
        page.WriteText(lineText, fontHelv_12, x, y)
        y = y + lineHeight + 2
        lineText = "Less"
        textWidth = fontHelv_Bold.GetTextWidth(lineText, CType(4, Obretec.PDFOneCreate.PDFMeasurementUnit))
        ' Each column label is right-aligned by subtracting its width from the column's right
        ' edge, so "Less" ends exactly 270 past the margin (indent 15) whatever its width.
        x = leftMargin + (indent * 15 - textWidth)
        page.WriteText(lineText, fontHelv_Bold, x, y)
        lineText = "More"
        textWidth = fontHelv_Bold.GetTextWidth(lineText, CType(4, Obretec.PDFOneCreate.PDFMeasurementUnit))
        x = leftMargin + (indent * 18 - textWidth)
        page.WriteText(lineText, fontHelv_Bold, x, y)
        lineText = "Less"
        textWidth = fontHelv_Bold.GetTextWidth(lineText, CType(4, Obretec.PDFOneCreate.PDFMeasurementUnit))
        ' The materials columns repeat the labor layout shifted by nine indents, ending at 24, 27
        ' and 30 instead of 15, 18 and 21.
        x = leftMargin + (indent * 24 - textWidth)
        page.WriteText(lineText, fontHelv_Bold, x, y)
        lineText = "More"
        textWidth = fontHelv_Bold.GetTextWidth(lineText, CType(4, Obretec.PDFOneCreate.PDFMeasurementUnit))
        x = leftMargin + (indent * 27 - textWidth)
        page.WriteText(lineText, fontHelv_Bold, x, y)
        y = y + lineHeight
        lineText = "Description"
        textWidth = fontHelv_Bold.GetTextWidth(lineText, CType(4, Obretec.PDFOneCreate.PDFMeasurementUnit))
        ' "Description" is centered in the first twelve indents (216 wide at indent 18), the space
        ' left of the numeric columns.
        x = leftMargin + (indent * 12 - textWidth) / 2
        page.WriteText(lineText, fontHelv_Bold, x, y)
        lineText = "Complex"
        textWidth = fontHelv_Bold.GetTextWidth(lineText, CType(4, Obretec.PDFOneCreate.PDFMeasurementUnit))
        x = leftMargin + (indent * 15 - textWidth)
        page.WriteText(lineText, fontHelv_Bold, x, y)
        lineText = "Complex"
        textWidth = fontHelv_Bold.GetTextWidth(lineText, CType(4, Obretec.PDFOneCreate.PDFMeasurementUnit))
        x = leftMargin + (indent * 18 - textWidth)
        page.WriteText(lineText, fontHelv_Bold, x, y)
        lineText = "Changed"
        textWidth = fontHelv_Bold.GetTextWidth(lineText, CType(4, Obretec.PDFOneCreate.PDFMeasurementUnit))
        ' The third labor column has a single label, "Changed", on the bottom row, with nothing
        ' above it.
        x = leftMargin + (indent * 21 - textWidth)
        page.WriteText(lineText, fontHelv_Bold, x, y)
        lineText = "Complex"
        textWidth = fontHelv_Bold.GetTextWidth(lineText, CType(4, Obretec.PDFOneCreate.PDFMeasurementUnit))
        x = leftMargin + (indent * 24 - textWidth)
        page.WriteText(lineText, fontHelv_Bold, x, y)
        lineText = "Complex"
        textWidth = fontHelv_Bold.GetTextWidth(lineText, CType(4, Obretec.PDFOneCreate.PDFMeasurementUnit))
        x = leftMargin + (indent * 27 - textWidth)
        page.WriteText(lineText, fontHelv_Bold, x, y)
        lineText = "Changed"
        textWidth = fontHelv_Bold.GetTextWidth(lineText, CType(4, Obretec.PDFOneCreate.PDFMeasurementUnit))
        x = leftMargin + (indent * 30 - textWidth)
        page.WriteText(lineText, fontHelv_Bold, x, y)
        ' The rule starts where the Description area ends, runs to the report's right edge, and is
        ' drawn 1.2 line heights (12 at lineHeight 10) below the last heading row.
        page.DrawLine(leftMargin + (indent * 12), y + (lineHeight * 1.2), _
            leftMargin + rptWidth, y + (lineHeight * 1.2))
    End Sub

    ''' <summary>
    ''' frmMenu's three pdf buttons call this with cPrintOpt set to "W" (worksheet), "A"
    ''' (warranty/insurance estimate) or "F" (estimate). The PDF library checks its licence in
    ''' New PDFDocument(); a refusal is shown in a message box and nothing is printed.
    ''' </summary>
    Public Sub PrintWarrantyWorkSheet()
        Dim pdfDoc As Obretec.PDFOneCreate.PDFDocument

        Try
            pdfDoc = New Obretec.PDFOneCreate.PDFDocument()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "PDF document error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        PrintWarrantyWorkSheet(pdfDoc)
    End Sub

    ''' <summary>
    ''' Draws the sheet that cPrintOpt names into pdfDoc, one US Letter page after another, saves
    ''' it beside the estimate's .fre file (e.g. Smith.fre gives "Smith Worksheet.pdf") and opens
    ''' it. Which labour and material figures a line uses follows frmI: wsUseHigh "O" the
    ''' override, "H" the high pair, anything else the low pair.
    ''' </summary>
    Public Sub PrintWarrantyWorkSheet(ByVal pdfDoc As Obretec.PDFOneCreate.CstPDFDoc)
        Dim pdfFileName As String
        Dim hours As Decimal, labor As Decimal, materials As Decimal
        Dim qty As Decimal, price As Decimal, extAmount As Decimal
        Dim totLabor As Decimal = 0, totMaterials As Decimal = 0, totParts As Decimal = 0
        Dim taxableParts As Decimal = 0, salesTax As Decimal, laborTax As Decimal, total As Decimal

        ' 612 x 792 points; the report body is 540 wide between 36-point margins.
        pageWidth = 612
        pageHeight = 792
        leftMargin = 36
        rptWidth = 540
        pageNbr = 0
        AddNewPage(pdfDoc)

        If cPrintOpt = "W" Then
            WorkSheetTop()
            For wsNdx As Integer = 1 To wsSub - 1
                If wsRecType(wsNdx) <> "ZZZ" Then
                    NextRow(pdfDoc, AddressOf WorkSheetTop)
                    page.WriteText(wsDesc(wsNdx), fontHelv_9, leftMargin, y)
                    ' The columns of PrintHeading: less complex (low), more complex (high) and
                    ' changed (override), for labour and then for materials.
                    WriteRight(wsLbrHrsLow(wsNdx), indent * 15)
                    WriteRight(wsLbrHrsHigh(wsNdx), indent * 18)
                    WriteRight(wsLbrHrsOvr(wsNdx), indent * 21)
                    WriteRight(wsMatLow(wsNdx), indent * 24)
                    WriteRight(wsMatHigh(wsNdx), indent * 27)
                    WriteRight(wsMatOvr(wsNdx), indent * 30)
                    y += lineHeight
                End If
            Next

            ' The options follow the grid on pages of their own under PrintOptionsHeadingCont: a
            ' line's square feet and chosen options, each with its hours, the line's description
            ' on its first row.
            optionsStarted = False
            For wsNdx As Integer = 1 To wsSub - 1
                If wsRecType(wsNdx) <> "ZZZ" Then
                    optionDesc = wsDesc(wsNdx)
                    PrintOptionRow(pdfDoc, wsNdx, wsF1SqFt(wsNdx), wsF1LHrs(wsNdx), wsF1HHrs(wsNdx))
                    PrintOptionRow(pdfDoc, wsNdx, wsF2SqFt(wsNdx), wsF2LHrs(wsNdx), wsF2HHrs(wsNdx))
                    PrintOptionRow(pdfDoc, wsNdx, wsF3SqFt(wsNdx), wsF3LHrs(wsNdx), wsF3HHrs(wsNdx))
                    PrintOptionRow(pdfDoc, wsNdx, wsF4SqFt(wsNdx), wsF4LHrs(wsNdx), wsF4HHrs(wsNdx))
                    PrintOptionRow(pdfDoc, wsNdx, "Boat Hull Bottom", wsBBLHrs(wsNdx), wsBBHHrs(wsNdx))
                    PrintOptionRow(pdfDoc, wsNdx, "Inside Cockpit or Cabin", wsICCLHrs(wsNdx), wsICCHHrs(wsNdx))
                    PrintOptionRow(pdfDoc, wsNdx, "Color Match", wsCMHrs(wsNdx), wsCMHrs(wsNdx))
                    PrintOptionRow(pdfDoc, wsNdx, "Sand and Buff", wsSBHrs(wsNdx), wsSBHrs(wsNdx))
                    PrintOptionRow(pdfDoc, wsNdx, "Change Color", wsCCHrs(wsNdx), wsCCHrs(wsNdx))
                End If
            Next
        Else
            PrintFinalEstHeading()
            PrintLaborHeading()
            For wsNdx As Integer = 1 To wsSub - 1
                If wsRecType(wsNdx) <> "ZZZ" And wsRecType(wsNdx) <> "F2X" Then
                    If wsUseHigh(wsNdx) = "O" Then
                        hours = Val(wsLbrHrsOvr(wsNdx))
                        materials = Val(wsMatOvr(wsNdx))
                    ElseIf wsUseHigh(wsNdx) = "H" Then
                        hours = Val(wsLbrHrsHigh(wsNdx))
                        materials = Val(wsMatHigh(wsNdx))
                    Else
                        hours = Val(wsLbrHrsLow(wsNdx))
                        materials = Val(wsMatLow(wsNdx))
                    End If
                    labor = Math.Round(hours * LaborRate(wsRecType(wsNdx)), 2)
                    totLabor += labor
                    totMaterials += materials
                    NextRow(pdfDoc, AddressOf LaborPageTop)
                    page.WriteText(wsDesc(wsNdx), fontHelv_9, leftMargin, y)
                    WriteRight(Format(hours, "##0.00"), rptWidth - indent * 8)
                    WriteRight(Format(labor, "####0.00"), rptWidth - indent * 4)
                    WriteRight(Format(materials, "####0.00"), rptWidth)
                    y += lineHeight
                End If
            Next

            ' Parts are the F2X lines: quantity in wsF1SqFt, unit price in wsMatOvr, and wsOpt 1
            ' for a part ticked Non Taxable in frmF1_Entry.
            y += lineHeight
            NextRow(pdfDoc, AddressOf PrintFinalEstHeading)
            PrintPartsHeading()
            For wsNdx As Integer = 1 To wsSub - 1
                If wsRecType(wsNdx) = "F2X" Then
                    qty = Val(wsF1SqFt(wsNdx))
                    price = Val(wsMatOvr(wsNdx))
                    extAmount = Math.Round(qty * price, 2)
                    totParts += extAmount
                    If wsOpt(wsNdx) <> 1 Then taxableParts += extAmount
                    NextRow(pdfDoc, AddressOf PartsPageTop)
                    page.WriteText(wsPartNbr(wsNdx), fontHelv_9, leftMargin, y)
                    page.WriteText(wsDesc(wsNdx), fontHelv_9, leftMargin + indent * 6, y)
                    WriteRight(wsF1SqFt(wsNdx), rptWidth - indent * 8)
                    WriteRight(Format(price, "####0.00"), rptWidth - indent * 4)
                    WriteRight(Format(extAmount, "####0.00"), rptWidth)
                    y += lineHeight
                End If
            Next

            ' Totals: labour at the estimate's rates, materials and parts, the cost adjustments of
            ' dlgE3, sales tax on the taxable parts (and on materials when TAX_MATERIALS is set)
            ' and labour tax on the labour; the deductible only when wsDEDUCTIBLE is set.
            If My.Settings.TAX_MATERIALS Then taxableParts += totMaterials
            salesTax = Math.Round(taxableParts * wsSALES_TAX_RATE, 2)
            laborTax = Math.Round(totLabor * wsLABOR_TAX_RATE, 2)
            total = totLabor + totMaterials + totParts + Val(wsEstSublet) + Val(wsEstMiscChrg) _
                    + salesTax + laborTax - Val(wsEstDiscount) - Val(wsEstBetterment) _
                    - Val(wsEstBetterment2) - Val(wsEstBetterment3) - Val(wsEstBetterment4) - Val(wsEstBetterment5)
            y += lineHeight
            PrintTotalRow(pdfDoc, "Labor", totLabor)
            PrintTotalRow(pdfDoc, "Materials", totMaterials)
            PrintTotalRow(pdfDoc, "Parts", totParts)
            If Val(wsEstSublet) <> 0 Then PrintTotalRow(pdfDoc, "Sublet " & wsEstSubletDesc, Val(wsEstSublet))
            If Val(wsEstMiscChrg) <> 0 Then PrintTotalRow(pdfDoc, "Misc Charges " & wsEstMiscChrgDesc, Val(wsEstMiscChrg))
            PrintTotalRow(pdfDoc, "Sales Tax", salesTax)
            PrintTotalRow(pdfDoc, "Labor Tax", laborTax)
            If Val(wsEstDiscount) <> 0 Then PrintTotalRow(pdfDoc, "Discount " & wsEstDiscountDesc, -Val(wsEstDiscount))
            If Val(wsEstBetterment) <> 0 Then PrintTotalRow(pdfDoc, "Betterment " & wsEstBettermentDesc, -Val(wsEstBetterment))
            If Val(wsEstBetterment2) <> 0 Then PrintTotalRow(pdfDoc, "Betterment " & wsEstBettermentDesc2, -Val(wsEstBetterment2))
            If Val(wsEstBetterment3) <> 0 Then PrintTotalRow(pdfDoc, "Betterment " & wsEstBettermentDesc3, -Val(wsEstBetterment3))
            If Val(wsEstBetterment4) <> 0 Then PrintTotalRow(pdfDoc, "Betterment " & wsEstBettermentDesc4, -Val(wsEstBetterment4))
            If Val(wsEstBetterment5) <> 0 Then PrintTotalRow(pdfDoc, "Betterment " & wsEstBettermentDesc5, -Val(wsEstBetterment5))
            PrintTotalRow(pdfDoc, "Estimate Total", total)
            If wsDEDUCTIBLE Then
                PrintTotalRow(pdfDoc, "Deductible", -Val(wsEstDeductible))
                PrintTotalRow(pdfDoc, "Total less Deductible", total - Val(wsEstDeductible))
            End If

            ' The written evaluation (dlgV1) and the company's disclaimers close the estimate.
            PrintParagraph(pdfDoc, wsEvaluation)
            PrintParagraph(pdfDoc, My.Settings.DISCLAIMER)
            PrintParagraph(pdfDoc, My.Settings.ADDITIONAL_DISCLAIMER)
        End If
        PrintCopyright()

        Select Case cPrintOpt
            Case "W"
                pdfFileName = Mid(FREFileName, 1, Len(FREFileName) - 4) & " Worksheet.pdf"
            Case "A"
                pdfFileName = Mid(FREFileName, 1, Len(FREFileName) - 4) & " Warranty Estimate.pdf"
            Case Else
                pdfFileName = Mid(FREFileName, 1, Len(FREFileName) - 4) & " Estimate.pdf"
        End Select
        pdfDoc.Save(pdfFileName)
        ' Opening hands the file to the program registered for pdf files; without one the file
        ' stays saved and the user is told where.
        Try
            Process.Start(pdfFileName)
        Catch ex As Exception
            MessageBox.Show("Saved as " & pdfFileName & ControlChars.CrLf & ex.Message, "Open pdf error", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Adds a US Letter page whose drawing positions are in points.
    ''' </summary>
    Private Sub AddNewPage(ByVal pdfDoc As Obretec.PDFOneCreate.CstPDFDoc)
        page = New Obretec.PDFOneCreate.PDFPage(pageWidth, pageHeight, Obretec.PDFOneCreate.PDFMeasurementUnit.Points)
        page.MeasurementUnit = Obretec.PDFOneCreate.PDFMeasurementUnit.Points
        pdfDoc.AddPage(page)
    End Sub

    ''' <summary>
    ''' Called before each row: when the row at y would come within a line of the footer that
    ''' PrintCopyright writes at pageHeight - topMargin, the page gets its footer and a new page
    ''' is added, with pageTop drawing the heading again.
    ''' </summary>
    Private Sub NextRow(ByVal pdfDoc As Obretec.PDFOneCreate.CstPDFDoc, ByVal pageTop As Action)
        If y + lineHeight * 2 > pageHeight - topMargin Then
            PrintCopyright()
            AddNewPage(pdfDoc)
            pageTop()
        End If
    End Sub

    ''' <summary>
    ''' PrintHeading counts no pages, so the count is kept here for the page number that
    ''' PrintOptionsHeadingCont prints; the rows start two lines below PrintHeading's last row.
    ''' </summary>
    Private Sub WorkSheetTop()
        pageNbr += 1
        PrintHeading()
        y += lineHeight * 2
    End Sub

    Private Sub LaborPageTop()
        PrintFinalEstHeading()
        PrintLaborHeading()
    End Sub

    Private Sub PartsPageTop()
        PrintFinalEstHeading()
        PrintPartsHeading()
    End Sub

    ''' <summary>
    ''' One row of the worksheet's options: square feet or an option's name under "Sq Ft/options"
    ''' and its hours under "Hours". Nothing is printed when the line has no low hours for it.
    ''' </summary>
    Private Sub PrintOptionRow(ByVal pdfDoc As Obretec.PDFOneCreate.CstPDFDoc, ByVal wsNdx As Integer, _
            ByVal optionText As String, ByVal lowHrs As String, ByVal highHrs As String)
        If lowHrs = "" Then Exit Sub
        If Not optionsStarted Then
            PrintCopyright()
            AddNewPage(pdfDoc)
            PrintOptionsHeadingCont()
            optionsStarted = True
        End If
        NextRow(pdfDoc, AddressOf PrintOptionsHeadingCont)
        page.WriteText(optionDesc, fontHelv_9, leftMargin, y)
        optionDesc = ""
        page.WriteText(optionText, fontHelv_9, leftMargin + indent * 20, y)
        If wsUseHigh(wsNdx) = "H" Then
            page.WriteText(highHrs, fontHelv_9, leftMargin + rptWidth - indent * 2, y)
        Else
            page.WriteText(lowHrs, fontHelv_9, leftMargin + rptWidth - indent * 2, y)
        End If
        y += lineHeight
    End Sub

    ''' <summary>
    ''' The labour rate of a line by its kind, as frmU1_Entry names the rates: painting (C), gel
    ''' coat (D), mechanical, hardware and decals (E, F), fiberglass repair for the rest (B, G).
    ''' </summary>
    Private Function LaborRate(ByVal recType As String) As Decimal
        Select Case Mid(recType, 1, 1)
            Case "C"
                Return wsPAINTING_LABOR
            Case "D"
                Return wsGEL_COAT_LABOR
            Case "E", "F"
                Return wsHARDWARE_LABOR
            Case Else
                Return wsFIBERGLASS_LABOR
        End Select
    End Function

    ''' <summary>
    ''' Writes text in the 9-point font so that it ends rightEdge past the left margin.
    ''' </summary>
    Private Sub WriteRight(ByVal text As String, ByVal rightEdge As Integer)
        textWidth = fontHelv_9.GetTextWidth(text, Obretec.PDFOneCreate.PDFMeasurementUnit.Points)
        x = leftMargin + rightEdge - textWidth
        page.WriteText(text, fontHelv_9, x, y)
    End Sub

    Private Sub PrintTotalRow(ByVal pdfDoc As Obretec.PDFOneCreate.CstPDFDoc, ByVal label As String, ByVal amount As Decimal)
        NextRow(pdfDoc, AddressOf PrintFinalEstHeading)
        page.WriteText(label, fontHelv_9, leftMargin + indent * 12, y)
        WriteRight(Format(amount, "####0.00"), rptWidth)
        y += lineHeight
    End Sub

    ''' <summary>
    ''' Writes a text across the report width in the 8-point font after a blank row, starting a
    ''' new line at each "~" (how dlgV1 stores a line break) and wrapping on spaces like the
    ''' comments in PrintFinalEstHeading. An empty text prints nothing.
    ''' </summary>
    Private Sub PrintParagraph(ByVal pdfDoc As Obretec.PDFOneCreate.CstPDFDoc, ByVal text As String)
        Dim words() As String

        If text = "" Then Exit Sub
        y += lineHeight
        For Each textLine As String In text.Split("~"c)
            words = textLine.Split(" "c)
            lineText = words(0)
            For j As Integer = 1 To UBound(words)
                If fontHelv_8.GetTextWidth(lineText & " " & words(j), Obretec.PDFOneCreate.PDFMeasurementUnit.Points) > rptWidth Then
                    NextRow(pdfDoc, AddressOf PrintFinalEstHeading)
                    page.WriteText(lineText, fontHelv_8, leftMargin, y)
                    y += lineHeight - 2
                    lineText = words(j)
                Else
                    lineText = lineText & " " & words(j)
                End If
            Next
            NextRow(pdfDoc, AddressOf PrintFinalEstHeading)
            page.WriteText(lineText, fontHelv_8, leftMargin, y)
            y += lineHeight - 2
        Next
    End Sub

End Class
