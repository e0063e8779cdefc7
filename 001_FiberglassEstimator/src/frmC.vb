''' <summary>
''' Each button sets the shared varComplex flag and opens an entry screen under mdiMain; the help
''' links set intExpDesc and then open dlgExpDesc.
''' </summary>
Public Class frmC

    ''' <summary>
    ''' Single Stage, Non Complex. The flag is set before frmC1_Entry is created, so it is already
    ''' in place when that form is built and shown.
    ''' </summary>
    Private Sub btnC_Painting_NC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC_Painting_NC.Click
        varComplex = "N"c
        Dim frm As New frmC1_Entry
        frm.MdiParent = My.Forms.mdiMain
        frm.Show()
    End Sub

    Private Sub btnC_Painting_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC_Painting_C.Click
        varComplex = "V"c
        Dim frm As New frmC1_Entry
        frm.MdiParent = My.Forms.mdiMain
        frm.Show()
    End Sub

    ''' <summary>
    ''' Both Painting links, one in each panel, open the same description number 13.
    ''' </summary>
    Private Sub lnklblC_Desc_13_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblC_Desc_13.LinkClicked, lnklblC_Desc_13_2.LinkClicked
        intExpDesc = 13
        My.Forms.dlgExpDesc.ShowDialog()
    End Sub

    Private Sub lnklblC_Back_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblC_Back.LinkClicked
        Dim frm As New frmMenu
        frm.MdiParent = My.Forms.mdiMain
        frm.Show()
    End Sub

    ''' <summary>
    ''' Closing on Deactivate keeps this screen from staying open behind the entry or menu form once
    ''' another window takes focus.
    ''' </summary>
    Private Sub frmC_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Me.Close()
    End Sub

    Private Sub lnklblC_Desc_50_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnklblC_Desc_50.LinkClicked
        intExpDesc = 50
        My.Forms.dlgExpDesc.ShowDialog()
    End Sub

    ''' <summary>
    ''' Only the exact value "Y" adds the suffix, giving the title "Painting - Stripes".
    ''' </summary>
    Private Sub frmC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If CStr(cStripes) = "Y" Then
            Me.Text = Me.Text & " - Stripes"
        End If
        lblC_Footer.Text = My.Resources.Footer_Text.ToString & vbCrLf & vbCrLf & _
                           "Separate repair or refinish areas and colors should be added and calculated separate."
    End Sub

    ''' <summary>
    ''' Base Coat / Clear Coat uses the same 'N'/'V' flag values but opens frmC3_Entry instead of
    ''' frmC1_Entry.
    ''' </summary>
    Private Sub btnC_Painting2_NC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC_Painting2_NC.Click
        varComplex = "N"c
        Dim frm As New frmC3_Entry
        frm.MdiParent = My.Forms.mdiMain
        frm.Show()
    End Sub

    Private Sub btnC_Painting2_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC_Painting2_C.Click
        varComplex = "V"c
        Dim frm As New frmC3_Entry
        frm.MdiParent = My.Forms.mdiMain
        frm.Show()
    End Sub
End Class
