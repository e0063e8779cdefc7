Partial Public Class PrintWS

    Public Sub PrintLaborHeading()

        lineText = "Labor Description"
        x = leftMargin
        page.WriteText(lineText, fontHelv_Bold_Undl, x, y)

        lineText = "Hours"
        textWidth = fontHelv_Bold.GetTextWidth(lineText, Obretec.PDFOneCreate.PDFMeasurementUnit.Points)
        ' Right-aligned columns end a multiple of indent short of the body's right edge. With
        ' leftMargin 36, rptWidth 540, indent 10 and a "Hours" width of 30, x = 36 + 540 - (30 +
        ' 80) = 466, so the word ends at 496.
        x = leftMargin + rptWidth - (textWidth + (indent * 8))
        page.WriteText(lineText, fontHelv_Bold, x, y)

        lineText = "Labor"
        textWidth = fontHelv_Bold.GetTextWidth(lineText, Obretec.PDFOneCreate.PDFMeasurementUnit.Points)
        x = leftMargin + rptWidth - (textWidth + (indent * 4))
        page.WriteText(lineText, fontHelv_Bold, x, y)

        lineText = "Materials"
        textWidth = fontHelv_Bold.GetTextWidth(lineText, Obretec.PDFOneCreate.PDFMeasurementUnit.Points)
        ' Materials ends flush with the right edge of the report body.
        x = leftMargin + rptWidth - textWidth
        page.WriteText(lineText, fontHelv_Bold, x, y)
        y += lineHeight

    End Sub
    '    *****************************************************************************
    Public Sub PrintPartsHeading()

        lineText = "Part Number"
        x = leftMargin
        page.WriteText(lineText, fontHelv_Bold_Undl, x, y)

        lineText = "Parts Description"
        ' Left-aligned columns need no measuring; this one starts six indents from the margin.
        x = leftMargin + (indent * 6)
        page.WriteText(lineText, fontHelv_Bold_Undl, x, y)

        lineText = "Qty"
        textWidth = fontHelv_Bold.GetTextWidth(lineText, Obretec.PDFOneCreate.PDFMeasurementUnit.Points)
        ' Qty, Price and Ext Amount use the same right edges as Hours, Labor and Materials, so
        ' parts and labor figures line up.
        x = leftMargin + rptWidth - (textWidth + (indent * 8))
        page.WriteText(lineText, fontHelv_Bold, x, y)

        lineText = "Price"
        textWidth = fontHelv_Bold.GetTextWidth(lineText, Obretec.PDFOneCreate.PDFMeasurementUnit.Points)
        x = leftMargin + rptWidth - (textWidth + (indent * 4))
        page.WriteText(lineText, fontHelv_Bold, x, y)

        lineText = "Ext Amount"
        textWidth = fontHelv_Bold.GetTextWidth(lineText, Obretec.PDFOneCreate.PDFMeasurementUnit.Points)
        x = leftMargin + rptWidth - textWidth
        page.WriteText(lineText, fontHelv_Bold, x, y)
        y += lineHeight
    End Sub
    '    *****************************************************************************
    '    *  If the work-sheet contains more than one page this heading is printed    *
    '    *  after the options. At this point the materials grid has already been     *
    '    *  printed.                                                                 *
    '    *****************************************************************************
    Public Sub PrintOptionsHeadingCont()

        ' Resets y to the top of the page, so call this only after page refers to the new page.
        y = topMargin

        ' Prints today's date in the current culture's short format, not a date taken from the
        ' work-sheet.
        lineText = Format(Now, "Short Date")
        x = leftMargin
        page.WriteText(lineText, fontHelv, x, y)

        lineText = "Customer: " & GlobalVar.wsCustName & "   Continued..."
        x = leftMargin + (indent * 8)
        page.WriteText(lineText, fontHelv_Bold_Undl, x, y)

        ' When wsSupplement is "00" no supplement text is added, and the line starts with the two
        ' spaces before "Page:".
        If GlobalVar.wsSupplement <> "00" Then
            lineText = "Supplement - " & GlobalVar.wsSupplement
        Else
            lineText = ""
        End If

        ' The count goes up before printing, so if pageNbr was 1 this heading shows "Page: 2".
        pageNbr += 1
        lineText = lineText & "  Page: " & Format(pageNbr, "##0")
        ' Measured in the same font it is drawn in, so the text ends flush with the right edge.
        textWidth = fontHelv.GetTextWidth(lineText, Obretec.PDFOneCreate.PDFMeasurementUnit.Points)
        x = leftMargin + rptWidth - textWidth
        page.WriteText(lineText, fontHelv, x, y)
        y += lineHeight

        lineText = "Sq Ft/options"
        x = leftMargin + (indent * 20)
        page.WriteText(lineText, fontHelv_Bold_Undl, x, y)

        lineText = "Hours"
        ' This heading is placed by its left edge, two indents in from the right edge, and is not
        ' measured.
        x = leftMargin + rptWidth - (indent * 2)
        page.WriteText(lineText, fontHelv_Bold_Undl, x, y)
        y += lineHeight

    End Sub
    '    *****************************************************************************
    Public Sub PrintCopyright()

        ' Overwrites y, so print the footer only once the page's body is done.
        y = pageHeight - topMargin
        lineText = "Fiberglass Repair Estimator - Copyright (c) 2006-2017 (Harbor Code) Northwind Composites Co."
        textWidth = fontHelv_Bold_8.GetTextWidth(lineText, Obretec.PDFOneCreate.PDFMeasurementUnit.Points)
        ' Centres the text. With pageWidth 612 and textWidth 300, x = 306 - 150 = 156; a
        ' fractional result is rounded when stored in the Integer x.
        x = pageWidth / 2 - (textWidth / 2)
        page.WriteText(lineText, fontHelv_Bold_8, x, y)

    End Sub

End Class
