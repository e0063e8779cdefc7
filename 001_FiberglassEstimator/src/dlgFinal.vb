''' <summary>
''' Reads the "final" table from fibrgest_final.xml in My Documents and lists each row as a
''' zero-padded invoice number, three spaces and its file name. Load fills the list, or shows an
''' error and cancels when the file is missing. Picking a row sets ItemSel, which OK checks before
''' parsing that line back into GlobalVar.FREFileName and GlobalVar.wsInvNumber.
''' </summary>
Public Class dlgFinal
  ''' <summary>
  ''' Stays False until the list reports a selection, so OK does nothing before a pick.
  ''' </summary>
  Dim ItemSel As Boolean = False
  Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
    If ItemSel Then
      Dim PickedFile As String = dlgFinal_LstBx.SelectedItem.ToString
      ' Character 13 onward skips the 9-digit number and its 3 spaces: "000000042   job1" yields
      ' "job1" here and "42" below.
      GlobalVar.FREFileName = Mid(PickedFile, 13, Len(PickedFile) - 12)
      GlobalVar.wsInvNumber = Format(CInt(Mid(PickedFile, 1, 9)), "########0")
      Me.DialogResult = DialogResult.OK
      Me.Close()
      End If
  End Sub
  Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
    Me.DialogResult = DialogResult.Cancel
    Me.Close()
  End Sub
  Private Sub dlgFinal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    Dim AL As New ArrayList
    Dim sFile(1) As String
    Dim myDS As New DataSet("fibrgest_final")
    Dim AppPath As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
    ItemSel = False
    AppPath += "\fibrgest_final.xml"
    If System.IO.File.Exists(AppPath) = True Then
      myDS.ReadXml(AppPath, XmlReadMode.ReadSchema)
      dlgFinal_LstBx.Items.Clear()
      dlgFinal_LstBx.BeginUpdate()
      For ix As Integer = 0 To myDS.Tables("final").Rows.Count - 1
        ' Padding to nine digits makes the sorted list's text order match numeric order.
        dlgFinal_LstBx.Items.Add(Format(CInt(myDS.Tables("final").Rows(ix).Item("InvoiceNumber")), "000000000") + "   " & myDS.Tables("final").Rows(ix).Item("FileName"))
      Next
      dlgFinal_LstBx.EndUpdate()
    Else
      Windows.Forms.MessageBox.Show("No Final Estimates/Paid Invoices found", "Open estimate error", MessageBoxButtons.OK, MessageBoxIcon.Error)
      ' With no file the dialog closes as cancelled, leaving the globals unchanged.
      Me.DialogResult = DialogResult.Cancel
      Me.Close()
    End If
  End Sub

  Private Sub dlgFinal_LstBx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dlgFinal_LstBx.SelectedIndexChanged
    ItemSel = True
  End Sub
End Class
