''' <summary>
''' Lets the user pick a gel coat type and complexity, then opens the matching entry form under
''' mdiMain: solid colour opens frmD1_Entry, metal flake opens frmD2_Entry, and non-skid opens
''' frmD3_Entry. Each button first writes a one-letter code to the shared varComplex, then creates
''' the entry form. Description links store a number in the shared intExpDesc before showing
''' dlgExpDesc. The form closes itself whenever it is deactivated.
''' </summary>
Public Class frmD

    ''' <summary>
    ''' This handler does not close the current form.
    ''' </summary>
    Private Sub lnklblD_Back_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD_Back.LinkClicked
        Dim frmMenu As New frmMenu
        frmMenu.MdiParent = mdiMain
        frmMenu.Show()
    End Sub
    ''' <summary>
    ''' Because of this, the screen lasts only while it is the active window, and a new frmD must be
    ''' created to show it again.
    ''' </summary>
    Private Sub frmD_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Me.Close()
    End Sub
    ''' <summary>
    ''' ShowDialog blocks until dlgExpDesc closes. The other link handlers differ only in the
    ''' number: 16, 17 or 50.
    ''' </summary>
    Private Sub lnklblD_Desc_12_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD_Desc_12.LinkClicked
        intExpDesc = 12
        dlgExpDesc.ShowDialog()
    End Sub
    Private Sub lnklblD_Desc_16_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD_Desc_16.LinkClicked
        intExpDesc = 16
        dlgExpDesc.ShowDialog()
    End Sub
    Private Sub lnklblD_Desc_17_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD_Desc_17.LinkClicked
        intExpDesc = 17
        dlgExpDesc.ShowDialog()
    End Sub
    Private Sub lnklblD_Desc_50_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblD_Desc_50.LinkClicked
        intExpDesc = 50
        dlgExpDesc.ShowDialog()
    End Sub
    ''' <summary>
    ''' Non-skid uses "R" for rolled and "M" for molded, and opens frmD3_Entry for both.
    ''' </summary>
    Private Sub btnD_Non_Skid_Rolled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnD_Non_Skid_Rolled.Click
        varComplex = "R"
        Dim frmD3_Entry As New frmD3_Entry
        frmD3_Entry.MdiParent = mdiMain
        frmD3_Entry.Show()
    End Sub
    Private Sub btnD_Non_Skid_Molded_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnD_Non_Skid_Molded.Click
        varComplex = "M"
        Dim frmD3_Entry As New frmD3_Entry
        frmD3_Entry.MdiParent = mdiMain
        frmD3_Entry.Show()
    End Sub
    ''' <summary>
    ''' Solid colour and metal flake both use "N" and "C", so only the entry form opened tells the
    ''' two types apart.
    ''' </summary>
    Private Sub btnD_Solid_Color_NC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnD_Solid_Color_NC.Click
        varComplex = "N"
        Dim frmD1_Entry As New frmD1_Entry
        frmD1_Entry.MdiParent = mdiMain
        frmD1_Entry.Show()
    End Sub
    ''' <summary>
    ''' Handles the Complex button in the solid colour panel.
    ''' </summary>
    Private Sub btnB_Surface_Repair_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB_Surface_Repair_C.Click
        varComplex = "C"
        Dim frmD1_Entry As New frmD1_Entry
        frmD1_Entry.MdiParent = mdiMain
        frmD1_Entry.Show()
    End Sub
    Private Sub btnD_Solid_Color_VC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        varComplex = "V"
        Dim frmD1_Entry As New frmD1_Entry
        frmD1_Entry.MdiParent = mdiMain
        frmD1_Entry.Show()
    End Sub
    ''' <summary>
    ''' When cStripes is "Y", the non-skid panel is hidden. Any other value shows all three panels.
    ''' </summary>
    Private Sub frmD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If cStripes = "Y" Then
            Me.Text = Me.Text & " - Stripes"
            Panel3.Visible = False
        End If
        lblD_Footer.Text = My.Resources.Footer_Text.ToString
    End Sub
    Private Sub btnD_Metal_Flake_NC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnD_Metal_Flake_NC.Click
        varComplex = "N"
        Dim frmD2_Entry As New frmD2_Entry
        frmD2_Entry.MdiParent = mdiMain
        frmD2_Entry.Show()
    End Sub
    Private Sub btnD_Metal_Flake_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnD_Metal_Flake_C.Click
        varComplex = "C"
        Dim frmD2_Entry As New frmD2_Entry
        frmD2_Entry.MdiParent = mdiMain
        frmD2_Entry.Show()
    End Sub
End Class
