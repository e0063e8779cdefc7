Imports System.Xml
Imports System
Imports System.IO

Public Class dlgEstNbr
    ''' <summary>
    ''' Set by the first selection change and never cleared, so OK does nothing until the user has
    ''' picked a row.
    ''' </summary>
    Dim ItemSel As Boolean = False

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim efld As String
        If ItemSel Then
            efld = dlgEstNbr_LstBx.SelectedItem.ToString
            ' Each entry is a nine-digit number, three spaces, then the file name, so the name
            ' starts at character 13; "000001234   jobA" gives "jobA" here and estimate number
            ' "1234" below, with the leading zeros dropped.
            FREFileName = (Mid(efld, 13, Len(efld) - 12))
            wsEstNumber = Format$(CInt(Mid(efld, 1, 9)), "########0")
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the "estimate" table, using the schema stored in the file, and fills the list from its
    ''' EstimateNumber and FileName columns.
    ''' </summary>
    Private Sub dlgEstNbr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim keys As New ArrayList
        Dim dfld(1) As String
        Dim fibrgestds As New DataSet("fibrgest")
        Dim FREestfile As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments

        '   Initialize ItemSel flage
        ItemSel = False
        '   Build pathname to search Document for this user
        FREestfile = FREestfile & "\fibrgest_estimate.xml"

        '   See if file exists
        If IO.File.Exists(FREestfile) Then

            '   Reading the xml file into the dataset.
            fibrgestds.ReadXml(FREestfile, XmlReadMode.ReadSchema)

            '   Clearing existing list box data
            dlgEstNbr_LstBx.Items.Clear()

            '   Preventing flickering while the control has the focus
            dlgEstNbr_LstBx.BeginUpdate()

            '   Adding the estimate names to the listbox
            For intCounter As Integer = 0 To fibrgestds.Tables("estimate").Rows.Count - 1
                ' Zero-padding keeps the sorted list in numeric order and fixes the offsets
                ' OK_Button_Click relies on, as long as a number has no more than nine digits.
                dlgEstNbr_LstBx.Items.Add(Format$(CInt(fibrgestds.Tables("estimate").Rows(intCounter)("EstimateNumber")), "000000000") + "   " & fibrgestds.Tables("estimate").Rows(intCounter)("FileName"))
            Next intCounter

            '   Updating the list box
            dlgEstNbr_LstBx.EndUpdate()
        Else
            '   No Document file with estimates represent error situation
            MessageBox.Show("No Estimate Numbers found", "Open estimate error", _
               MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Closing during Load ends the dialog before it is shown, and the caller gets Cancel.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub

    Private Sub dlgEstNbr_LstBx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dlgEstNbr_LstBx.SelectedIndexChanged
        ItemSel = True
    End Sub
End Class
