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

    Sub New()
        fontHelv = New Obretec.PDFOneCreate.PDFFont(Obretec.PDFOneCreate.StdType1Font.Helvetica, _
                Obretec.PDFOneCreate.PDFFontStyle.Regular, 10)
        fontHelv_Bold = New Obretec.PDFOneCreate.PDFFont(Obretec.PDFOneCreate.StdType1Font.Helvetica_Bold, _
                Obretec.PDFOneCreate.PDFFontStyle.Regular, 10)
        fontHelv_Bold_Undl = New Obretec.PDFOneCreate.PDFFont(Obretec.PDFOneCreate.StdType1Font.Helvetica_Bold, _
                Obretec.PDFOneCreate.PDFFontStyle.Underline, 10)
        fontHelv_Undl = New Obretec.PDFOneCreate.PDFFont(Obretec.PDFOneCreate.StdType1Font.Helvetica, _
                Obretec.PDFOneCreate.PDFFontStyle.Underline, 10)
        fontHelv_12 = New Obretec.PDFOneCreate.PDFFont(Obretec.PDFOneCreate.StdType1Font.Helvetica, _
                Obretec.PDFOneCreate.PDFFontStyle.Regular, 12)
        fontHelv_8 = New Obretec.PDFOneCreate.PDFFont(Obretec.PDFOneCreate.StdType1Font.Helvetica, _
                Obretec.PDFOneCreate.PDFFontStyle.Regular, 8)
        fontHelv_Bold_8 = New Obretec.PDFOneCreate.PDFFont(Obretec.PDFOneCreate.StdType1Font.Helvetica_Bold, _
                Obretec.PDFOneCreate.PDFFontStyle.Regular, 8)
        fontHelv_9 = New Obretec.PDFOneCreate.PDFFont(Obretec.PDFOneCreate.StdType1Font.Helvetica, _
                Obretec.PDFOneCreate.PDFFontStyle.Regular, 9)
        fontHelv_Bold_9 = New Obretec.PDFOneCreate.PDFFont(Obretec.PDFOneCreate.StdType1Font.Helvetica_Bold, _
                Obretec.PDFOneCreate.PDFFontStyle.Regular, 9)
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

End Class
