''' <summary>
''' Company profile settings flow both ways: Load copies them into the controls, and Submit writes
''' them back. The two logo buttons save the LOGO setting on their own, without waiting for Submit.
''' </summary>
Public Class frmJ1_Entry
    ''' <summary>
    ''' The form closes as soon as it loses activation, and any unsubmitted edits are dropped. Back
    ''' and Submit depend on this because they open the menu but never call Close themselves.
    ''' </summary>
    Private Sub frmJ1_Entry_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each control is filled from the setting of the same name. The two counters are turned into
    ''' text with ToString, and CUST_AUTH holds the text that Submit writes with CStr, which CBool
    ''' reads back.
    ''' </summary>
    Private Sub frmJ1_Entry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtJ1_Entry_Company_Name.Text = My.Settings.COMPANY_NAME
        txtJ1_Entry_Address_1.Text = My.Settings.ADDRESS_1
        txtJ1_Entry_Address_2.Text = My.Settings.ADDRESS_2
        txtJ1_Entry_City.Text = My.Settings.CITY
        txtJ1_Entry_State.Text = My.Settings.STATE
        txtJ1_Entry_Zip_Code.Text = My.Settings.ZIP_CODE
        txtJ1_Entry_Phone.Text = My.Settings.PHONE
        txtJ1_Entry_Fax.Text = My.Settings.FAX
        txtJ1_Entry_WebSite.Text = My.Settings.WEBSITE
        txtJ1_Entry_Email.Text = My.Settings.EMAIL
        txtJ1_Entry_Contact_Name.Text = My.Settings.CONTACT_NAME
        txtJ1_Entry_Disclaimer.Text = My.Settings.DISCLAIMER
        txtJ1_Entry_EstNbr.Text = My.Settings.NEXT_ESTIMATE_NUMBER.ToString
        txtJ1_Entry_InvNbr.Text = My.Settings.NEXT_INVOICE_NUMBER.ToString
        txtJ1_Entry_TAX_ID.Text = My.Settings.TAX_ID
        cboxJ1_Entry_Cust_Auth.Checked = CBool(My.Settings.CUST_AUTH)
        ' LOGO holds a file path rather than image data. The picture box loads from that path, and
        ' the Remove button appears only while a path is stored; the default is an empty
        ' string, not Nothing, so the test is for text.
        If My.Settings.LOGO <> "" Then
            pbJ1_Entry_Logo.ImageLocation = My.Settings.LOGO
            btnJ1_Entry_Remove.Enabled = True
            btnJ1_Entry_Remove.Visible = True
        Else
            btnJ1_Entry_Remove.Enabled = False
            btnJ1_Entry_Remove.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Returns to the menu without writing any setting.
    ''' </summary>
    Private Sub lnklblJ1_Entry_Back_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblJ1_Entry_Back.LinkClicked
        Dim frm As New frmMenu
        frm.MdiParent = mdiMain
        frm.Show()
    End Sub

    ''' <summary>
    ''' Writes every field back in the same order that Load reads them, then saves.
    ''' </summary>
    Private Sub btnJ1_Entry_Submit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJ1_Entry_Submit.Click
        My.Settings.COMPANY_NAME = txtJ1_Entry_Company_Name.Text
        My.Settings.ADDRESS_1 = txtJ1_Entry_Address_1.Text
        My.Settings.ADDRESS_2 = txtJ1_Entry_Address_2.Text
        My.Settings.CITY = txtJ1_Entry_City.Text
        My.Settings.STATE = txtJ1_Entry_State.Text
        My.Settings.ZIP_CODE = txtJ1_Entry_Zip_Code.Text
        My.Settings.PHONE = txtJ1_Entry_Phone.Text
        My.Settings.FAX = txtJ1_Entry_Fax.Text
        My.Settings.WEBSITE = txtJ1_Entry_WebSite.Text
        My.Settings.EMAIL = txtJ1_Entry_Email.Text
        My.Settings.CONTACT_NAME = txtJ1_Entry_Contact_Name.Text
        My.Settings.DISCLAIMER = txtJ1_Entry_Disclaimer.Text
        ' CInt then CStr normalizes the text, so "007" is stored as "7". With MaxLength 9, the
        ' largest entry is 999999999, which fits in an Integer.
        My.Settings.NEXT_ESTIMATE_NUMBER = CStr(CInt(txtJ1_Entry_EstNbr.Text))
        My.Settings.NEXT_INVOICE_NUMBER = CStr(CInt(txtJ1_Entry_InvNbr.Text))
        My.Settings.TAX_ID = txtJ1_Entry_TAX_ID.Text
        My.Settings.CUST_AUTH = CStr(cboxJ1_Entry_Cust_Auth.Checked)
        ' This one Save persists everything above. A logo change has already been saved by its own
        ' handler.
        My.Settings.Save()
        Dim frm As New frmMenu
        frm.MdiParent = mdiMain
        frm.Show()
    End Sub

    ''' <summary>
    ''' Only digits and control characters such as Backspace get through; every other key is
    ''' swallowed by setting Handled.
    ''' </summary>
    Private Sub txtJ1_Entry_InvNbr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJ1_Entry_InvNbr.KeyPress
        If Char.IsDigit(e.KeyChar) = False And Char.IsControl(e.KeyChar) = False Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub
    ''' <summary>
    ''' Refills an emptied box with "1" when focus leaves, so Submit's CInt does not receive empty
    ''' text from a cleared field.
    ''' </summary>
    Private Sub txtJ1_Entry_InvNbr_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJ1_Entry_InvNbr.LostFocus
        If txtJ1_Entry_InvNbr.Text = "" Then
            txtJ1_Entry_InvNbr.Text = "1"
        End If
    End Sub

    ''' <summary>
    ''' Enter and the "|" character cannot be typed into the disclaimer.
    ''' </summary>
    Private Sub txtJ1_Entry_Disclaimer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJ1_Entry_Disclaimer.KeyPress
        If e.KeyChar = ControlChars.Cr Or e.KeyChar = "|"c Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Catches line breaks that arrive other than by typing, such as from a paste or a stored
    ''' value: "A" + NewLine + "B" becomes "A B". Setting Text raises this event again, but the
    ''' second pass has nothing left to replace.
    ''' </summary>
    Private Sub txtJ1_Entry_Disclaimer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJ1_Entry_Disclaimer.TextChanged
        txtJ1_Entry_Disclaimer.Text = txtJ1_Entry_Disclaimer.Text.Replace(System.Environment.NewLine, " ")
    End Sub

    ''' <summary>
    ''' The file is opened as a Bitmap only to read its size.
    ''' </summary>
    Private Sub btnJ1_Entry_Logo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJ1_Entry_Logo.Click
        Dim myImage As Bitmap
        Dim openFileDialog1 As New OpenFileDialog()

        openFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyPictures
        openFileDialog1.Filter = "BMP files (*.bmp)|*.bmp|JPEG files (*.jpg)|*.jpg|CompuServe GIF (*.gif)|*.gif|All valid files (*.bmp,*.gif,*.jpg)|*.bmp; *.gif; *.jpg"
        ' FilterIndex is 1-based, so 2 preselects the JPEG filter.
        openFileDialog1.FilterIndex = 2
        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            myImage = New Bitmap(openFileDialog1.FileName, False)
            ' Either dimension over the limit rejects the image: 160x60 fails, while 150x75
            ' passes. A rejected image leaves the stored LOGO unchanged.
            If myImage.Width > 150 Or myImage.Height > 75 Then
                MessageBox.Show("Image larger than maximum size allowed", "Image size error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                My.Settings.LOGO = openFileDialog1.FileName
                pbJ1_Entry_Logo.ImageLocation = My.Settings.LOGO
                btnJ1_Entry_Remove.Enabled = True
                btnJ1_Entry_Remove.Visible = True
                My.Settings.Save()
            End If
            myImage.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Clears the path and saves at once, independently of Submit.
    ''' </summary>
    Private Sub btnJ1_Entry_Remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJ1_Entry_Remove.Click
        My.Settings.LOGO = Nothing
        pbJ1_Entry_Logo.ImageLocation = Nothing
        ' Mono's PictureBox keeps showing a loaded image when ImageLocation is cleared.
        pbJ1_Entry_Logo.Image = Nothing
        btnJ1_Entry_Remove.Enabled = False
        btnJ1_Entry_Remove.Visible = False
        My.Settings.Save()
    End Sub

    Private Sub btnJ1_Entry_Disclaimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJ1_Entry_Disclaimer.Click
        ' The value is assigned before ShowDialog, which blocks until the dialog closes, and
        ' Dispose runs after it returns.
        cEvalOpt = "D"c
        dlgV1.ShowDialog()
        dlgV1.Dispose()
    End Sub

    ''' <summary>
    ''' Same digit-only filter as the invoice number box.
    ''' </summary>
    Private Sub txtJ1_Entry_EstNbr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJ1_Entry_EstNbr.KeyPress
        If Char.IsDigit(e.KeyChar) = False And Char.IsControl(e.KeyChar) = False Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub
    ''' <summary>
    ''' Same empty-to-"1" fallback as the invoice number box.
    ''' </summary>
    Private Sub txtJ1_Entry_EstNbr_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJ1_Entry_EstNbr.LostFocus
        If txtJ1_Entry_EstNbr.Text = "" Then
            txtJ1_Entry_EstNbr.Text = "1"
        End If
    End Sub
End Class
