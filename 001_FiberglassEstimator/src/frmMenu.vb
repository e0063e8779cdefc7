''' <summary>
''' The main menu form: each button either opens a modal dialog, opens a non-modal child of mdiMain,
''' or prints through PrintWS. Most handlers share one guard: FREFileName must be non-empty, or a
''' warning box appears and nothing opens. Entry screens also return silently, with no message, when
''' wsRecType(0) is "A99". The menu closes itself whenever it loses activation.
''' </summary>
Public Class frmMenu

    ''' <summary>
    ''' The Estimating, Terminology and Questionable buttons all open the same dlgExpDesc dialog.
    ''' They differ only in the value stored in the shared intExpDesc, so the value must be set
    ''' before ShowDialog.
    ''' </summary>
    Private Sub btnMenu_Estimating_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenu_Estimating.Click

        intExpDesc = 10
        My.Forms.dlgExpDesc.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens the frmB entry screen as a child of mdiMain. Each click makes a new instance, so
    ''' repeated clicks give several open copies.
    ''' </summary>
    Private Sub btnMenu_Repair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenu_Repair.Click
        Dim frmQ As frmB

        ' An empty FREFileName is taken to mean no estimate is open. This same check starts every
        ' handler that needs an estimate.
        If FREFileName = "" Then
            MessageBox.Show("Must open or create a new estimate first.", _
                            "Estimate error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' This exit shows no message, unlike the empty-file case above. A click here therefore
        ' looks like it did nothing.
        If wsRecType(0) = "A99" Then Exit Sub

        frmQ = New frmB
        frmQ.MdiParent = My.Forms.mdiMain
        frmQ.Show()

    End Sub

    ''' <summary>
    ''' Prints the worksheet PDF. No "A99" check is made here, so printing works for any open
    ''' estimate.
    ''' </summary>
    Private Sub btnMenu_Worksheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenu_Worksheet.Click

        Dim Prn As PrintWS

        If FREFileName = "" Then
            MessageBox.Show("Must open or create a new estimate first.", _
                            "Estimate error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Prn = New PrintWS
        ' The Worksheet, Warranty and Estimate PDF buttons all call PrintWarrantyWorkSheet, and
        ' only the shared cPrintOpt value differs. It must be assigned before the call, since the
        ' method takes no argument to choose the output.
        cPrintOpt = "W"
        Prn.PrintWarrantyWorkSheet()
    End Sub

    ''' <summary>
    ''' Closing on Deactivate makes every button a one-shot action: once a child form or another
    ''' window takes focus, the menu is gone and must be reopened to choose again.
    ''' </summary>
    Private Sub frmMenu_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate

        Me.Close()

    End Sub

    ''' <summary>
    ''' Opens the frmC entry screen once an estimate is open and not "A99".
    ''' </summary>
    Private Sub btnMenu_Paint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenu_Paint.Click
        Dim frmQ As frmC

        If FREFileName = "" Then
            MessageBox.Show("Must open or create a new estimate first.", _
                            "Estimate error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If wsRecType(0) = "A99" Then Exit Sub

        ' The shared cStripes flag is reset to "N" before frmC is created, so the new form sees
        ' "N" whatever an earlier screen left there. The Gel Coat handler does the same for frmD.
        cStripes = "N"
        frmQ = New frmC
        frmQ.MdiParent = My.Forms.mdiMain
        frmQ.Show()

    End Sub

    Private Sub btnMenu_Boat_Terminology_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenu_Boat_Terminology.Click

        intExpDesc = 9
        My.Forms.dlgExpDesc.ShowDialog()

    End Sub

    Private Sub btnMenu_Questionable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenu_Questionable.Click

        intExpDesc = 8
        My.Forms.dlgExpDesc.ShowDialog()

    End Sub

    Private Sub btnMenu_Gel_Coat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenu_Gel_Coat.Click
        Dim frmQ As frmD

        If FREFileName = "" Then
            MessageBox.Show("Must open or create a new estimate first.", _
                            "Estimate error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If wsRecType(0) = "A99" Then Exit Sub

        cStripes = "N"
        frmQ = New frmD
        frmQ.MdiParent = My.Forms.mdiMain
        frmQ.Show()

    End Sub

    ''' <summary>
    ''' Cost settings open with no estimate check, since they don't belong to any one estimate. The
    ''' Company Profile and Customer Profile handlers work the same way.
    ''' </summary>
    Private Sub btnMenu_Update_MCost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenu_Update_MCost.Click

        Dim frmQ As frmU1_Entry
        frmQ = New frmU1_Entry
        frmQ.MdiParent = My.Forms.mdiMain
        frmQ.Show()

    End Sub

    Private Sub btnMenu_Company_Profile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenu_Company_Profile.Click

        Dim frmQ As frmJ1_Entry
        frmQ = New frmJ1_Entry
        frmQ.MdiParent = My.Forms.mdiMain
        frmQ.Show()

    End Sub

    ''' <summary>
    ''' Same print path as the worksheet, with cPrintOpt set to "A".
    ''' </summary>
    Private Sub btnMenu_Warranty_WS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenu_Warranty_WS.Click

        Dim Prn As PrintWS

        If FREFileName = "" Then
            MessageBox.Show("Must open or create a new estimate first.", _
                            "Estimate error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Prn = New PrintWS
        cPrintOpt = "A"
        Prn.PrintWarrantyWorkSheet()

    End Sub

    ''' <summary>
    ''' Estimate Info needs an open estimate but skips the "A99" check. It is therefore the one
    ''' entry screen that still opens when wsRecType(0) is "A99".
    ''' </summary>
    Private Sub btnMenu_Customer_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenu_Customer_Info.Click
        Dim frmQ As frmK1_Entry

        If FREFileName = "" Then
            MessageBox.Show("Must open or create a new estimate first.", _
                            "Estimate error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        frmQ = New frmK1_Entry
        frmQ.MdiParent = My.Forms.mdiMain
        frmQ.Show()

    End Sub

    ''' <summary>
    ''' Opens frmC2_Entry with both guards. Unlike Paint and Gel Coat, it leaves cStripes as it
    ''' finds it.
    ''' </summary>
    Private Sub btnMenu_AF_Painting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenu_AF_Painting.Click
        Dim frmQ As frmC2_Entry

        If FREFileName = "" Then
            MessageBox.Show("Must open or create a new estimate first.", _
                            "Estimate error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If wsRecType(0) = "A99" Then Exit Sub

        frmQ = New frmC2_Entry
        frmQ.MdiParent = My.Forms.mdiMain
        frmQ.Show()

    End Sub

    ''' <summary>
    ''' The Hardware/Mechanical button opens frmF1_Entry, guarded by the open-estimate and "A99"
    ''' checks.
    ''' </summary>
    Private Sub btnMenu_Misc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenu_Misc.Click
        Dim frmQ As frmF1_Entry

        If FREFileName = "" Then
            MessageBox.Show("Must open or create a new estimate first.", _
                            "Estimate error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If wsRecType(0) = "A99" Then Exit Sub

        frmQ = New frmF1_Entry
        frmQ.MdiParent = My.Forms.mdiMain
        frmQ.Show()
    End Sub

    ''' <summary>
    ''' Print Info Sheets needs no open estimate and goes straight to the modal dlgPrtInfo dialog.
    ''' </summary>
    Private Sub btnMenu_PrtInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenu_PrtInfo.Click

        My.Forms.dlgPrtInfo.ShowDialog()

    End Sub

    ''' <summary>
    ''' The button labelled Edit Estimate is handled here. It opens frmI under both guards.
    ''' </summary>
    Private Sub btnMenu_Remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenu_Remove.Click
        Dim frmQ As frmI

        If FREFileName = "" Then
            MessageBox.Show("Must open or create a new estimate first.", _
                            "Estimate error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If wsRecType(0) = "A99" Then Exit Sub

        frmQ = New frmI
        frmQ.MdiParent = My.Forms.mdiMain
        frmQ.Show()

    End Sub

    ''' <summary>
    ''' Vinyl Stripes opens frmE1_Entry. It does not touch cStripes; only the Paint and Gel Coat
    ''' handlers set it.
    ''' </summary>
    Private Sub btnMenu_Vinyl_Stripes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenu_Vinyl_Stripes.Click

        Dim frmQ As frmE1_Entry

        If FREFileName = "" Then
            MessageBox.Show("Must open or create a new estimate first.", _
                            "Estimate error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If wsRecType(0) = "A99" Then Exit Sub

        frmQ = New frmE1_Entry
        frmQ.MdiParent = My.Forms.mdiMain
        frmQ.Show()

    End Sub

    ''' <summary>
    ''' Same print path as the worksheet, with cPrintOpt set to "F" for the final estimate PDF.
    ''' </summary>
    Private Sub btnMenu_FinalEst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenu_FinalEst.Click

        Dim Prn As PrintWS

        If FREFileName = "" Then
            MessageBox.Show("Must open or create a new estimate first.", _
                            "Estimate error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Prn = New PrintWS
        cPrintOpt = "F"
        Prn.PrintWarrantyWorkSheet()

    End Sub

    Private Sub btnMenu_CustProfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenu_CustProfile.Click
        Dim frmQ As frmL1_Entry
        frmQ = New frmL1_Entry
        frmQ.MdiParent = My.Forms.mdiMain
        frmQ.Show()

    End Sub

    ''' <summary>
    ''' Process.Start with a web address hands it to the system's default browser. This needs no
    ''' open estimate, but it does need an internet connection, as the button text says.
    ''' </summary>
    Private Sub btnMenu_NADA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenu_NADA.Click

        Process.Start("http://www.boatvalues.example/links.html")

    End Sub

    ''' <summary>
    ''' Opens frmG for aluminum and sheet metal work, under both the open-estimate and "A99" guards.
    ''' </summary>
    Private Sub btnMenu_Alum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenu_Alum.Click
        Dim frmQ As frmG

        If FREFileName = "" Then
            MessageBox.Show("Must open or create a new estimate first.", _
                            "Estimate error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If wsRecType(0) = "A99" Then Exit Sub

        frmQ = New frmG
        frmQ.MdiParent = My.Forms.mdiMain
        frmQ.Show()

    End Sub
End Class
