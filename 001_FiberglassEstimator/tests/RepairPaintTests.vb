Imports System.Reflection
Imports FiberglassEstimator

''' <summary>
''' The estimating screens Repair (frmB, frmB1_Entry..frmB6_Entry), Paint (frmC, frmC1_Entry,
''' frmC3_Entry) and Antifouling (frmC2_Entry), reached as the program reaches them: a new estimate
''' opens frmMenu, whose buttons open the chooser and then the entry screen. The hours follow
''' GlobalVar's LHRS factors and the materials the MCOST_FACTOR settings' defaults (repair 14.00,
''' sand and buff 12.00, paint 23.00, bottom paint 25.00).
''' </summary>
Public Class RepairPaintTests

    Private Shared Function Find(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>
    ''' File > New with the identifier typed in, then each named button of the active MDI child.
    ''' </summary>
    Private Shared Function OpenScreen(ByVal main As mdiMain, ByVal buttons As String) As Form
        TestEnv.AnswerDialogs(Sub() main.NewToolStripMenuItem.PerformClick(), "Boat")
        For Each b As String In buttons.Split(","c)
            Find(Of Button)(main.ActiveMdiChild, b).PerformClick()
            Application.DoEvents()
        Next
        Return main.ActiveMdiChild
    End Function

    ''' <summary>
    ''' Types text into a box and moves on to the description (e.g. txtB1_Entry_1 to
    ''' txtB1_Entry_Desc), so that the box's Validating and LostFocus run as for a user.
    ''' </summary>
    Private Shared Sub Enter(ByVal f As Form, ByVal box As String, ByVal text As String)
        Find(Of TextBox)(f, box).Focus()
        Find(Of TextBox)(f, box).Text = text
        Find(Of TextBox)(f, box.Substring(0, 11) & "_Desc").Focus()
        Application.DoEvents()
    End Sub

    <Theory>
    <InlineData("btnMenu_Repair,btnB_Surface_Repair_NC", "txtB1_Entry_1=5", "B1N", "2.60", "3.00", "36.40", "42.00")>
    <InlineData("btnMenu_Repair,btnB_Fiberglass_Repair_NC", "txtB2_Entry_1=2;txtB2_Entry_2=3;txtB2_Entry_3=2;txtB2_Entry_4=2", "B2N", "13.00", "16.80", "182.00", "235.20")>
    <InlineData("btnMenu_Repair,btnB_Fiberglass_Repair_VC", "txtB2_Entry_1=2;txtB2_Entry_2=3;txtB2_Entry_3=2;txtB2_Entry_4=2", "B2V", "21.40", "", "299.60", "")>
    <InlineData("btnMenu_Repair,btnB_Sand_Buff_NC", "txtB3_Entry_1=5", "B3N", "1.50", "1.50", "18.00", "18.00")>
    <InlineData("btnMenu_Repair,btnB_Other_Repairs", "txtB4_Entry_Low=3;txtB4_Entry_MLow=40", "B4X", "3.00", "3.00", "40.00", "40.00")>
    <InlineData("btnMenu_Repair,btnB_Mult_Chips", "txtB5_Entry_1=3;txtB5_Entry_2=2", "B5N", "1.80", "1.80", "25.20", "25.20")>
    <InlineData("btnMenu_Repair,btnB_Mult_Fiberglass", "txtB6_Entry_1=2;txtB6_Entry_2=3", "B6N", "3.80", "3.80", "53.20", "53.20")>
    <InlineData("btnMenu_Paint,btnC_Painting_C", "txtC1_Entry_1=10", "C1V", "3.90", "0", "89.70", "0")>
    <InlineData("btnMenu_AF_Painting", "txtC2_Entry_1=41", "C2N", "4.00", "0", "100.00", "0")>
    <InlineData("btnMenu_Paint,btnC_Painting2_NC", "txtC3_Entry_1=10;txtC3_Entry_2=2;txtC3_Entry_3=1", "C3N", "10.70", "0", "246.10", "0")>
    Public Sub ScreenAddsItsLine(ByVal buttons As String, ByVal inputs As String, ByVal recType As String, ByVal lbrLow As String, ByVal lbrHigh As String, ByVal matLow As String, ByVal matHigh As String)
        TestEnv.Fresh()
        Dim main As mdiMain = TestEnv.Start()
        Try
            Dim f As Form = OpenScreen(main, buttons)
            Dim box As String = Nothing
            For Each pair As String In inputs.Split(";"c)
                box = pair.Split("="c)(0)
                Enter(f, box, pair.Split("="c)(1))
            Next
            Find(Of TextBox)(f, box.Substring(0, 11) & "_Desc").Text = "Line"
            Find(Of Button)(f, "btn" & box.Substring(3, 8) & "_Add").PerformClick()
            Application.DoEvents()

            Assert.Equal(2, GlobalVar.wsSub)
            Assert.Equal({recType, "Line", lbrLow, lbrHigh, matLow, matHigh}, {GlobalVar.wsRecType(1), GlobalVar.wsDesc(1), GlobalVar.wsLbrHrsLow(1), GlobalVar.wsLbrHrsHigh(1), GlobalVar.wsMatLow(1), GlobalVar.wsMatHigh(1)})
            Assert.True(GlobalVar.FileChanged)
            Assert.IsType(Of frmMenu)(main.ActiveMdiChild)
        Finally
            GlobalVar.FileChanged = False
            TestEnv.Close(main)
        End Try
    End Sub

    ''' <summary>
    ''' A letter is dropped by the box's KeyPress filter; a lone "." or a zero count is refused by
    ''' its Validating with a message; an empty box gives no hours. ADD stays off and no line is
    ''' added.
    ''' </summary>
    <Theory>
    <InlineData("btnMenu_Repair,btnB_Surface_Repair_NC", "txtB1_Entry_1", ".", "Invalid Entry")>
    <InlineData("btnMenu_Repair,btnB_Mult_Chips", "txtB5_Entry_1", "0", "Invalid Entry")>
    <InlineData("btnMenu_Paint,btnC_Painting2_NC", "txtC3_Entry_1", "", Nothing)>
    Public Sub NonNumericOrEmptyEntryIsRefused(ByVal buttons As String, ByVal box As String, ByVal text As String, ByVal title As String)
        TestEnv.Fresh()
        Dim main As mdiMain = TestEnv.Start()
        Try
            Dim f As Form = OpenScreen(main, buttons)
            Dim keyPress As MethodInfo = GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim letter As New KeyPressEventArgs("a"c), digit As New KeyPressEventArgs("5"c)
            keyPress.Invoke(Find(Of TextBox)(f, box), {letter})
            keyPress.Invoke(Find(Of TextBox)(f, box), {digit})
            Assert.True(letter.Handled)
            Assert.False(digit.Handled)

            Dim titles As List(Of String) = TestEnv.AnswerDialogs(Sub() Enter(f, box, text))
            Find(Of TextBox)(f, box.Substring(0, 11) & "_Desc").Text = "Line"

            Assert.Equal(If(title Is Nothing, {}, {title}), titles)
            Assert.False(Find(Of Button)(f, "btn" & box.Substring(3, 8) & "_Add").Enabled)
            Assert.Equal(1, GlobalVar.wsSub)
            Find(Of TextBox)(f, box).Text = ""
        Finally
            TestEnv.Close(main)
        End Try
    End Sub
End Class
