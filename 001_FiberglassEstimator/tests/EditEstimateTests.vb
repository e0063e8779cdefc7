''' <summary>
''' Edit Estimate (frmI): the estimate's lines listed by section, a description and labour hours
''' edited, a bad cost refused, a line deleted (ZZZ), and the change saved to the .fre file.
''' </summary>
Public Class EditEstimateTests

    Private Shared Sub Edit(ByVal grid As DataGridView, ByVal row As Integer, ByVal column As Integer, ByVal text As String, ByVal leaveTo As Integer)
        grid.CurrentCell = grid.Rows(row).Cells(column)
        grid.BeginEdit(True)
        grid.EditingControl.Text = text
        grid.CurrentCell = grid.Rows(row).Cells(leaveTo)
    End Sub

    <Fact>
    Public Sub EditEstimateEditsDeletesAndSaves()
        Dim main As mdiMain = GelcoatHardwareTests.NewEstimate()
        Try
            ' Lines as the screens leave them: a repair, a gel coat, a part and then a vinyl stripe.
            For Each line As String In {"B1N|Patch|2.00|28.00|A", "D1N|Re-gel|3.40|64.60|A", "F2X|Cleat|||O", "E1N|Stripe|0.80|24.00|A"}
                Dim v As String() = line.Split("|"c)
                GlobalVar.wsRecType(GlobalVar.wsSub) = v(0)
                GlobalVar.wsDesc(GlobalVar.wsSub) = v(1)
                GlobalVar.wsLbrHrsLow(GlobalVar.wsSub) = v(2)
                GlobalVar.wsMatLow(GlobalVar.wsSub) = v(3)
                GlobalVar.wsUseHigh(GlobalVar.wsSub) = v(4)
                GlobalVar.wsF1SqFt(GlobalVar.wsSub) = "2"
                GlobalVar.wsMatOvr(GlobalVar.wsSub) = "10.00"
                GlobalVar.wsSub += 1
            Next
            main.SaveToolStripMenuItem.Enabled = True ' as the screens' Add leaves it
            Dim f As frmI = CType(GelcoatHardwareTests.Open(main, "btnMenu_Remove", ""), frmI)
            Dim grid As DataGridView = f.dgWorkSheet
            Assert.Equal({"==== Repair ====", "Patch", "==== Refinish ====", "Re-gel", "==== Hardware/Mechanical ====", "Cleat", "Stripe"},
                         grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(2).Value)))
            ' The part shows its quantity, the stripe none.
            Assert.Equal({"2", ""}, {grid.Rows(5).Cells(4).Value, grid.Rows(6).Cells(4).Value})

            grid.Focus()
            Edit(grid, 1, 2, "Patch and fair", 3)
            Edit(grid, 3, 3, "2.5", 2)
            Assert.Equal({"Edit Error"}, TestEnv.AnswerDialogs(Sub() Edit(grid, 3, 5, "abc", 2)))
            grid.CancelEdit()
            grid.Rows(5).Cells(6).Value = True
            f.btnI_Delete.PerformClick()
            main.SaveToolStripMenuItem.PerformClick()

            Dim saved As String() = IO.File.ReadAllLines(GlobalVar.FREFileName)
            Assert.StartsWith("B1N|Patch and fair|2.00|", saved(1))
            Assert.Matches("^D1N\|Re-gel\|3\.40\|.*\|O\|\|\|2\.50\|64\.60\|$", saved(2))
            Assert.StartsWith("E1N|Stripe|", saved(3))
        Finally
            GelcoatHardwareTests.Finish(main)
        End Try
    End Sub

    ''' <summary>A vinyl stripe line entered with overridden hours and material lists those figures.</summary>
    <Fact>
    Public Sub StripeLineListsItsOverride()
        Dim main As mdiMain = GelcoatHardwareTests.NewEstimate()
        Try
            Dim e1 As Form = GelcoatHardwareTests.Open(main, "btnMenu_Vinyl_Stripes", "")
            GelcoatHardwareTests.TypeIn(e1, "txtE1_Entry_1", "3")
            GelcoatHardwareTests.TypeIn(e1, "txtE1_Entry_Ovr_Hrs", "4")
            GelcoatHardwareTests.TypeIn(e1, "txtE1_Entry_Ovr_Mat", "60")
            GelcoatHardwareTests.Find(e1, "txtE1_Entry_Desc").Text = "Stripe"
            CType(GelcoatHardwareTests.Find(e1, "btnE1_Entry_Add"), Button).PerformClick()

            Dim grid As DataGridView = CType(GelcoatHardwareTests.Open(main, "btnMenu_Remove", ""), frmI).dgWorkSheet
            Dim stripe As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(2).Value) = "Stripe")
            Assert.Equal({"4.00", "", "60.00"}, {stripe.Cells(3).Value, stripe.Cells(4).Value, stripe.Cells(5).Value})
        Finally
            GelcoatHardwareTests.Finish(main)
        End Try
    End Sub
End Class
