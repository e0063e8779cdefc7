''' <summary>
''' Menu form whose handlers set values declared outside this class, then open another form.
''' </summary>
Public Class frmG

    Private Sub lnklblG_Desc_48_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblG_Desc_48.LinkClicked
        ' The number is stored before ShowDialog, so it is in place when the modal dialog opens;
        ' the other help link uses 24.
        intExpDesc = 48
        dlgExpDesc.ShowDialog()
    End Sub
    Private Sub btnG_Alum_Repair_NC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnG_Alum_Repair_NC.Click
        ' "N" marks the non-complex choice and is set before the entry form is created; the
        ' Complex button does the same with "C".
        varComplex = "N"c
        Dim frmG1 As New frmG1_Entry
        ' Showing another child of mdiMain makes it the active child, so this form deactivates and
        ' closes.
        frmG1.MdiParent = mdiMain
        frmG1.Show()
    End Sub
    Private Sub lnklblG_Back_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblG_Back.LinkClicked
        Dim frmMenu As New frmMenu
        frmMenu.MdiParent = mdiMain
        frmMenu.Show()
    End Sub
    Private Sub frmG_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' Closing on every deactivation keeps this menu from staying open behind other child
        ' forms.
        Me.Close()
    End Sub
    Private Sub btnG_Alum_Repair_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnG_Alum_Repair_C.Click
        varComplex = "C"c
        Dim frmG1 As New frmG1_Entry
        frmG1.MdiParent = mdiMain
        frmG1.Show()

    End Sub
    Private Sub lnklblG_Desc_24_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblG_Desc_24.LinkClicked
        intExpDesc = 24
        dlgExpDesc.ShowDialog()
    End Sub
    Private Sub frmG_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Replaces the designer placeholder "footer" with the resource text when the form loads.
        Me.lblG_Footer.Text = My.Resources.Footer_Text.ToString
    End Sub
End Class
