''' <summary>
''' Repair-type choices route through two module-level values: each entry button sets varComplex
''' (where a complexity applies) before opening its entry form as an MDI child of mdiMain, and each
''' help link sets intExpDesc immediately before showing dlgExpDesc modally.
''' </summary>
Public Class frmB

#Region "Description Clicks"
    Private Sub lnklblB_Desc_23_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB_Desc_23.LinkClicked
        ' The help code matches the link's numeric suffix, so 23 belongs to this surface repair
        ' link.
        intExpDesc = 23 'surface repair
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub btnB_Surface_Repair_NC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB_Surface_Repair_NC.Click
        ' varComplex is assigned before the entry form is created, so the form sees "N" from its
        ' very first event; surface repair offers only "N" and "C".
        varComplex = "N"
        Dim frm As New frmB1_Entry
        ' Parenting to mdiMain keeps the entry screen inside the main window instead of opening it
        ' as a separate top-level window.
        frm.MdiParent = mdiMain
        frm.Show()
    End Sub



    Private Sub lnklblB_Back_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB_Back.LinkClicked
        ' A new frmMenu instance is created on every click rather than an earlier menu being
        ' reused.
        Dim frm As New frmMenu
        frm.MdiParent = mdiMain
        frm.Show()
    End Sub

    Private Sub lnklblB_Desc_20_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB_Desc_20.LinkClicked
        intExpDesc = 20 'fiberglass repair
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblB_Desc_26_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB_Desc_26.LinkClicked
        intExpDesc = 26 'help determine extent of damage
        dlgExpDesc.ShowDialog()
    End Sub
#End Region

    ''' <summary>
    ''' Because the form closes whenever it loses activation, it never stays open in the background,
    ''' and returning to it requires a new instance.
    ''' </summary>
    Private Sub frmB_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Me.Close()
    End Sub

    Private Sub btnB_Surface_Repair_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB_Surface_Repair_C.Click
        varComplex = "C"
        Dim frm As New frmB1_Entry
        frm.MdiParent = mdiMain
        frm.Show()
    End Sub

    Private Sub btnB_Fiberglass_Repair_NC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB_Fiberglass_Repair_NC.Click
        varComplex = "N"
        Dim frm As New frmB2_Entry
        frm.MdiParent = mdiMain
        frm.Show()
    End Sub

    Private Sub btnB_Fiberglass_Repair_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB_Fiberglass_Repair_C.Click
        varComplex = "C"
        Dim frm As New frmB2_Entry
        frm.MdiParent = mdiMain
        frm.Show()
    End Sub

    Private Sub btnB_Fiberglass_Repair_VC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB_Fiberglass_Repair_VC.Click
        ' "V" is set only here, so very complex is offered only for fiberglass repair.
        varComplex = "V"
        Dim frm As New frmB2_Entry
        frm.MdiParent = mdiMain
        frm.Show()
    End Sub

    Private Sub lnklblB_Desc_24_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB_Desc_24.LinkClicked
        intExpDesc = 24 'how to determine the complexity
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblB_Scratches_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB_Scratches.LinkClicked
        ' Unlike the other links, this code (100) does not come from the control's name, so new
        ' help codes should be checked against it.
        intExpDesc = 100
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub btnB_Sand_Buff_NC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB_Sand_Buff_NC.Click
        varComplex = "N"
        Dim frm As New frmB3_Entry
        frm.MdiParent = mdiMain
        frm.Show()
    End Sub

    ''' <summary>
    ''' This handler and the two multiple-repair handlers leave varComplex unchanged, so it keeps
    ''' whatever value an earlier button set.
    ''' </summary>
    Private Sub btnB_Other_Repairs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB_Other_Repairs.Click
        Dim frm As New frmB4_Entry
        frm.MdiParent = mdiMain
        frm.Show()
    End Sub

    Private Sub frmB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The footer text comes from the resource file at load time and replaces the text set in
        ' the designer.
        lblB_Footer.Text = My.Resources.Footer_Text.ToString
    End Sub

    Private Sub lnklblB_Desc_51_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB_Desc_51.LinkClicked
        ' 51 and 52 again follow the link name suffixes, matching the pattern of 20, 23, 24 and
        ' 26.
        intExpDesc = 51
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub btnB_Mult_Chips_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB_Mult_Chips.Click
        Dim frm As New frmB5_Entry
        frm.MdiParent = mdiMain
        frm.Show()
    End Sub

    Private Sub btnB_Mult_Fiberglass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB_Mult_Fiberglass.Click
        Dim frm As New frmB6_Entry
        frm.MdiParent = mdiMain
        frm.Show()
    End Sub

    Private Sub lnklblB_Desc_52_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblB_Desc_52.LinkClicked
        intExpDesc = 52
        dlgExpDesc.ShowDialog()
    End Sub

    Private Sub Panel5_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel5.Paint

    End Sub
End Class
