''' <summary>
''' Lists issued invoices from the "invoice" table of fibrgest_invoice.xml in My Documents, each
''' line being a nine-digit zero-padded number, three spaces and the file name. Load builds the
''' list, or reports an error and cancels if the file does not exist. Selecting a line enables OK,
''' which splits it back into GlobalVar.FREFileName and GlobalVar.wsInvNumber.
''' </summary>
Public Class dlgInvNbr
  ''' <summary>
  ''' Set only by SelectedIndexChanged and cleared on load, so OK ignores clicks until a line is
  ''' chosen.
  ''' </summary>
  Dim ItemSel As Boolean = False
  Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
    If ItemSel Then
      Dim PickedFile As String = dlgInvNbr_LstBx.SelectedItem.ToString
      GlobalVar.FREFileName = Mid(PickedFile, 13, Len(PickedFile) - 12)
      ' CInt drops the padding: "000001234" becomes 1234 and is stored as "1234".
      GlobalVar.wsInvNumber = Format(CInt(Mid(PickedFile, 1, 9)), "########0")
      Me.DialogResult = DialogResult.OK
      Me.Close()
      End If
  End Sub
  Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
    Me.DialogResult = DialogResult.Cancel
    Me.Close()
  End Sub
  Private Sub dlgInvNbr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    Dim AL As New ArrayList
    Dim sFile(1) As String
    Dim myDS As New DataSet("fibrgest")
    Dim AppPath As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
    ItemSel = False
    AppPath += "\fibrgest_invoice.xml"
    If System.IO.File.Exists(AppPath) = True Then
      myDS.ReadXml(AppPath, XmlReadMode.ReadSchema)
      dlgInvNbr_LstBx.Items.Clear()
      dlgInvNbr_LstBx.BeginUpdate()
      For ix As Integer = 0 To myDS.Tables("invoice").Rows.Count - 1
        ' The fixed-width number keeps the offsets the OK handler relies on and lets the sorted
        ' list order by number.
        dlgInvNbr_LstBx.Items.Add(Format(CInt(myDS.Tables("invoice").Rows(ix).Item("InvoiceNumber")), "000000000") + "   " & myDS.Tables("invoice").Rows(ix).Item("FileName"))
      Next
      dlgInvNbr_LstBx.EndUpdate()
    Else
      Windows.Forms.MessageBox.Show("No Invoices found", "Open estimate error", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Me.DialogResult = DialogResult.Cancel
      Me.Close()
    End If
  End Sub

  Private Sub dlgInvNbr_LstBx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dlgInvNbr_LstBx.SelectedIndexChanged
    ItemSel = True
  End Sub
End Class
