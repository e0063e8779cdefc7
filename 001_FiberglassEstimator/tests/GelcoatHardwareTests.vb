Imports System.Reflection

''' <summary>
''' The gel coat, aluminum, vinyl stripe and hardware screens adding their lines, their refusal of
''' entries that are no number, and the square-feet calculator (dlgS1) behind F5.
''' </summary>
Public Class GelcoatHardwareTests

    ' Steps through an estimate as a user does: a new estimate from mdiMain, then frmMenu's
    ' buttons and the screens' own controls; typing is focus in, text, Tab out.

    ''' <summary>A started program with a new estimate "Smith" open in frmMenu.</summary>
    Friend Shared Function NewEstimate() As mdiMain
        TestEnv.Fresh()
        Dim main As mdiMain = TestEnv.Start()
        TestEnv.AnswerDialogs(Sub() main.NewToolStripMenuItem.PerformClick(), "Smith")
        Return main
    End Function

    Friend Shared Sub Finish(ByVal main As mdiMain)
        GlobalVar.FileChanged = False
        TestEnv.Close(main)
    End Sub

    Friend Shared Function Find(ByVal f As Form, ByVal name As String) As Control
        Return f.Controls.Find(name, True)(0)
    End Function

    ''' <summary>Clicks a frmMenu button, then a button of the screen it opened; the screen shown last.</summary>
    Friend Shared Function Open(ByVal main As mdiMain, ByVal menuButton As String, ByVal screenButton As String) As Form
        CType(Find(main.MdiChildren.OfType(Of frmMenu).Last(), menuButton), Button).PerformClick()
        If screenButton <> "" Then CType(Find(main.ActiveMdiChild, screenButton), Button).PerformClick()
        Return main.ActiveMdiChild
    End Function

    Friend Shared Sub TypeIn(ByVal f As Form, ByVal box As String, ByVal text As String)
        Dim c As Control = Find(f, box)
        c.Focus()
        c.Text = text
        f.SelectNextControl(c, True, True, True, True)
        Application.DoEvents()
    End Sub

    ''' <summary>Raises a key or focus event on a control as the keyboard and mouse do (OnKeyDown, OnKeyPress, OnLostFocus).</summary>
    Friend Shared Sub Key(ByVal c As Control, ByVal raiser As String, ByVal args As EventArgs)
        GetType(Control).GetMethod(raiser, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {args})
    End Sub

    ''' <summary>Each screen's hours and materials from its factors, added as the line at wsSub.</summary>
    <Theory>
    <InlineData("btnMenu_Gel_Coat", "btnD_Solid_Color_NC", "txtD1_Entry_1=3", "D1N", "3.40", "64.60")>
    <InlineData("btnMenu_Gel_Coat", "btnD_Metal_Flake_NC", "txtD2_Entry_1=1 txtD2_Entry_2=1 txtD2_Entry_3=1", "D2N", "6.40", "121.60")>
    <InlineData("btnMenu_Gel_Coat", "btnD_Non_Skid_Rolled", "txtD3_Entry_1=6", "D3R", "2.00", "38.00")>
    <InlineData("btnMenu_Alum", "btnG_Alum_Repair_NC", "txtG1_Entry_1=2", "G1N", "6.00", "84.00")>
    <InlineData("btnMenu_Vinyl_Stripes", "", "txtE1_Entry_1=3", "E1N", "0.80", "24.00")>
    Public Sub ScreenAddsItsLine(ByVal menuButton As String, ByVal screenButton As String, ByVal inputs As String, ByVal recType As String, ByVal hours As String, ByVal material As String)
        Dim main As mdiMain = NewEstimate()
        Try
            Dim f As Form = Open(main, menuButton, screenButton)
            For Each entry As String In inputs.Split(" "c)
                TypeIn(f, entry.Split("="c)(0), entry.Split("="c)(1))
            Next
            ' A pasted "|", the estimate file's field separator, is dropped.
            Find(f, "txt" & f.Name.Substring(3) & "_Desc").Text = "Li|ne"
            CType(Find(f, "btn" & f.Name.Substring(3) & "_Add"), Button).PerformClick()

            Assert.Equal(2, GlobalVar.wsSub)
            Assert.Equal({recType, "Line", hours, material}, {GlobalVar.wsRecType(1), GlobalVar.wsDesc(1), GlobalVar.wsLbrHrsLow(1), GlobalVar.wsMatLow(1)})
            Assert.True(GlobalVar.FileChanged)
            Assert.IsType(Of frmMenu)(main.ActiveMdiChild)
        Finally
            Finish(main)
        End Try
    End Sub

    ''' <summary>
    ''' Letters are swallowed as typed; a lone dot, pasted text (or no colours) is refused with a
    ''' message and focus kept, also when LostFocus comes first; an empty box gives no total, so Add stays off.
    ''' </summary>
    <Theory>
    <InlineData("btnMenu_Gel_Coat", "btnD_Solid_Color_NC", "txtD1_Entry_1", ".")>
    <InlineData("btnMenu_Gel_Coat", "btnD_Metal_Flake_C", "txtD2_Entry_3", "0")>
    <InlineData("btnMenu_Gel_Coat", "btnD_Non_Skid_Molded", "txtD3_Entry_1", ".")>
    <InlineData("btnMenu_Alum", "btnG_Alum_Repair_C", "txtG1_Entry_1", ".")>
    <InlineData("btnMenu_Vinyl_Stripes", "", "txtE1_Entry_1", ".")>
    <InlineData("btnMenu_Gel_Coat", "btnD_Metal_Flake_NC", "txtD2_Entry_Ovr_Hrs", "2x")>
    Public Sub ScreenRefusesNonNumberAndEmpty(ByVal menuButton As String, ByVal screenButton As String, ByVal box As String, ByVal bad As String)
        Dim main As mdiMain = NewEstimate()
        Try
            Dim f As Form = Open(main, menuButton, screenButton)
            Dim letter As New KeyPressEventArgs("a"c)
            Key(Find(f, box), "OnKeyPress", letter)
            Assert.True(letter.Handled)

            ' A mouse click elsewhere raises LostFocus before Validating; pasted text skips the key filter.
            Find(f, box).Text = bad
            Dim lostFocus As Exception = Record.Exception(Sub() Key(Find(f, box), "OnLostFocus", EventArgs.Empty))
            Assert.Equal({"Invalid Entry"}, TestEnv.AnswerDialogs(Sub() TypeIn(f, box, bad)))
            Assert.Same(Find(f, box), f.ActiveControl)
            If bad = "." Then
                ' Corrected and left by a mouse click, the square feet are worked out although the refusal came last.
                Find(f, box).Text = "2"
                Key(Find(f, box), "OnLostFocus", EventArgs.Empty)
                Assert.EndsWith(" Hrs", Find(f, "txt" & f.Name.Substring(3) & "_Hrs1").Text)
            End If

            Assert.Empty(TestEnv.AnswerDialogs(Sub() TypeIn(f, box, "")))
            Find(f, "txt" & f.Name.Substring(3) & "_Desc").Text = "Line"
            Assert.False(Find(f, "btn" & f.Name.Substring(3) & "_Add").Enabled)
            Assert.Null(lostFocus)
        Finally
            Finish(main)
        End Try
    End Sub

    ''' <summary>
    ''' A grid row with a part and labour becomes a parts line (F2X) and a labour line (F1X); the
    ''' entry panel refuses an empty row and a zero quantity.
    ''' </summary>
    <Fact>
    Public Sub HardwareAddsPartAndLabourLines()
        Dim main As mdiMain = NewEstimate()
        Try
            Dim f As frmF1_Entry = CType(Open(main, "btnMenu_Misc", "btnF1_Entry_Add"), frmF1_Entry)
            Assert.Equal({"Validation Error"}, TestEnv.AnswerDialogs(Sub() f.btnF1_Entry_OK.PerformClick()))
            Assert.Equal({"Invalid Quantity"}, TestEnv.AnswerDialogs(Sub() TypeIn(f, "txtF1_Entry_Quantity", "0")))
            TypeIn(f, "txtF1_Entry_Quantity", "2")
            TypeIn(f, "txtF1_Entry_Unit_Price", "10")
            TypeIn(f, "txtF1_Entry_Labor_Hours", "1.5")
            f.txtF1_Entry_Part_Desc.Text = "Cleat"
            f.cboxF1_Entry_Operation.Text = "Install"
            f.txtF1_Entry_Description.Text = "cleat"
            f.btnF1_Entry_OK.PerformClick()
            f.btnF1_Entry_Submit.PerformClick()

            Assert.Equal(3, GlobalVar.wsSub)
            Assert.Equal({"F2X", "Cleat", "2", "10.00"}, {GlobalVar.wsRecType(1), GlobalVar.wsDesc(1), GlobalVar.wsF1SqFt(1), GlobalVar.wsMatOvr(1)})
            Assert.Equal({"F1X", "Install cleat", "1.50", "O"}, {GlobalVar.wsRecType(2), GlobalVar.wsDesc(2), GlobalVar.wsLbrHrsOvr(2), GlobalVar.wsUseHigh(2)})
            Assert.IsType(Of frmMenu)(main.ActiveMdiChild)
        Finally
            Finish(main)
        End Try
    End Sub

    ''' <summary>F5 in a square-feet box opens dlgS1; its area for the units chosen fills the box.</summary>
    <Theory>
    <InlineData("btnMenu_Gel_Coat", "btnD_Solid_Color_NC", "txtD1_Entry_1", "24", False, "36", False, "6.00")>
    <InlineData("btnMenu_Gel_Coat", "btnD_Metal_Flake_C", "txtD2_Entry_2", "72", False, "3", True, "18.00")>
    <InlineData("btnMenu_Alum", "btnG_Alum_Repair_NC", "txtG1_Entry_1", "3", True, "72", False, "18.00")>
    <InlineData("btnMenu_Vinyl_Stripes", "", "txtE1_Entry_1", "2.5", True, "3", True, "7.50")>
    Public Sub F5CalculatorFillsSquareFeet(ByVal menuButton As String, ByVal screenButton As String, ByVal box As String, ByVal first As String, ByVal firstInFeet As Boolean, ByVal second As String, ByVal secondInFeet As Boolean, ByVal area As String)
        Dim main As mdiMain = NewEstimate()
        Dim answerer As New Timer With {.Interval = 100}
        AddHandler answerer.Tick, Sub()
                                      Dim s As dlgS1 = Application.OpenForms.OfType(Of dlgS1).FirstOrDefault()
                                      If s Is Nothing OrElse Not s.Visible Then Exit Sub
                                      answerer.Stop()
                                      If firstInFeet Then s.rbtnS1_Entry_Feet_1.Checked = True Else s.rbtnS1_Entry_Inches_1.Checked = True
                                      If secondInFeet Then s.rbtnS1_Entry_Feet_2.Checked = True Else s.rbtnS1_Entry_Inches_2.Checked = True
                                      TypeIn(s, "txtS1_Entry_1", first)
                                      TypeIn(s, "txtS1_Entry_2", second)
                                      s.OK_Button.Focus()
                                      s.OK_Button.PerformClick()
                                  End Sub
        Try
            Dim f As Form = Open(main, menuButton, screenButton)
            Find(f, box).Focus()
            answerer.Start()
            Key(Find(f, box), "OnKeyDown", New KeyEventArgs(Keys.F5))
            Assert.Equal(area, Find(f, box).Text)
        Finally
            answerer.Dispose()
            Finish(main)
        End Try
    End Sub
End Class
