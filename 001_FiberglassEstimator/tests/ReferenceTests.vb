Imports System.Reflection
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies

''' <summary>
''' Reference pages: frmMenu's reference buttons and the entry screens' help links open dlgExpDesc
''' or dlgPrtInfo, which ask their WebBrowser for a page file under documentation. Mono's
''' WebBrowser has no engine here: its null engine drops the address and Url stays Nothing, so the
''' engine is wrapped in a proxy that notes each address asked for and passes every call on.
''' </summary>
Public Class ReferenceTests

    Private Class AddressRecorder
        Inherits RealProxy
        Private ReadOnly target As Object
        Private ReadOnly urls As List(Of String)

        Public Sub New(ByVal type As Type, ByVal target As Object, ByVal urls As List(Of String))
            MyBase.New(type)
            Me.target = target
            Me.urls = urls
        End Sub

        Public Overrides Function Invoke(ByVal msg As IMessage) As IMessage
            Dim c As IMethodCallMessage = CType(msg, IMethodCallMessage)
            If c.MethodName = "Go" AndAlso TypeOf c.Args(0) Is String Then urls.Add(CStr(c.Args(0)))
            Dim result As Object = c.MethodBase.Invoke(target, c.Args)
            If c.MethodName = "get_Navigation" Then result = New AddressRecorder(CType(c.MethodBase, MethodInfo).ReturnType, result, urls).GetTransparentProxy()
            Return New ReturnMessage(result, c.Args, c.ArgCount, c.LogicalCallContext, c)
        End Function
    End Class

    ''' <summary>Returns the list that gathers the addresses browser is sent to from now on.</summary>
    Private Shared Function Record(ByVal browser As WebBrowser) As List(Of String)
        Dim host As FieldInfo = GetType(WebBrowserBase).GetField("webHost", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim urls As New List(Of String)
        host.SetValue(browser, New AddressRecorder(host.FieldType, host.GetValue(browser), urls).GetTransparentProxy())
        Return urls
    End Function

    Private Shared Function Page(ByVal fileName As String) As String
        Return "file://" & GlobalVar.appl_path & "\documentation\" & fileName
    End Function

    ''' <summary>Starts the program and creates an estimate as File > New does; returns its menu.</summary>
    Friend Shared Function StartWithEstimate(ByRef main As mdiMain) As frmMenu
        TestEnv.Fresh()
        main = TestEnv.Start()
        Dim m As mdiMain = main
        TestEnv.AnswerDialogs(Sub() m.NewToolStripMenuItem.PerformClick(), "Hull 7")
        Return CType(main.ActiveMdiChild, frmMenu)
    End Function

    ''' <summary>Clicks a button, or a link label as a click on its link does.</summary>
    Private Shared Sub Click(ByVal owner As Form, ByVal name As String)
        Dim c As Control = owner.Controls.Find(name, True).Single()
        If TypeOf c Is LinkLabel Then
            GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New LinkLabelLinkClickedEventArgs(CType(c, LinkLabel).Links(0))})
        Else
            CType(c, Button).PerformClick()
        End If
    End Sub

    <Theory>
    <InlineData("btnMenu_Estimating", "Estimating", "Estimating.htm")>
    <InlineData("btnMenu_Questionable", "Questionable Claims", "questionable_claims.htm")>
    <InlineData("btnMenu_Boat_Terminology", "Boat Terminology", "Boat Terminology.htm")>
    <InlineData("btnMenu_PrtInfo", "Print Information", "Print_Info.htm")>
    Public Sub MenuReferenceButtonOpensItsPage(ByVal button As String, ByVal title As String, ByVal fileName As String)
        Dim main As mdiMain = Nothing
        Dim menu As frmMenu = StartWithEstimate(main)
        Dim forms = Global.FiberglassEstimator.My.MyProject.Forms
        Try
            Dim urls As List(Of String) = Record(If(button = "btnMenu_PrtInfo", forms.dlgPrtInfo.wbPrtInfo, forms.dlgExpDesc.wbExpDesc))
            Assert.Equal({title}, TestEnv.AnswerDialogs(Sub() Click(menu, button)))
            Assert.Equal({Page(fileName)}, urls)
        Finally
            forms.dlgExpDesc = Nothing
            forms.dlgPrtInfo = Nothing
            TestEnv.Close(main)
        End Try
    End Sub

    ''' <summary>
    ''' One help link per entry screen, each screen reached from the menu as a user does: the menu
    ''' button, then the screen's own button where the screen sits one level down.
    ''' </summary>
    <Theory>
    <InlineData("btnMenu_Repair", "", "lnklblB_Desc_23", "Desc_23.htm")>
    <InlineData("btnMenu_Repair", "btnB_Surface_Repair_NC", "lnklblB1_Entry_Desc_32", "Desc_32.htm")>
    <InlineData("btnMenu_Repair", "btnB_Fiberglass_Repair_C", "lnklblB2_Entry_Desc_21", "Desc_21.htm")>
    <InlineData("btnMenu_Repair", "btnB_Sand_Buff_NC", "lnklblB3_Entry_Desc_100", "scratches.htm")>
    <InlineData("btnMenu_Repair", "btnB_Other_Repairs", "lnklblB4_Entry_Desc_19", "Desc_19.htm")>
    <InlineData("btnMenu_Repair", "btnB_Mult_Chips", "lnklblB5_Entry_Desc_53", "Desc_53.htm")>
    <InlineData("btnMenu_Repair", "btnB_Mult_Fiberglass", "lnklblB6_Entry_Desc_56", "Desc_56.htm")>
    <InlineData("btnMenu_Paint", "", "lnklblC_Desc_50", "Desc_50.htm")>
    <InlineData("btnMenu_Paint", "btnC_Painting_NC", "lnklblC1_Entry_Desc_11", "Desc_11.htm")>
    <InlineData("btnMenu_AF_Painting", "", "lnklblC2_Entry_Desc_39", "Desc_39.htm")>
    <InlineData("btnMenu_Paint", "btnC_Painting2_C", "lnklblC3_Entry_Desc_58", "Desc_58.htm")>
    <InlineData("btnMenu_Gel_Coat", "", "lnklblD_Desc_17", "Desc_17.htm")>
    <InlineData("btnMenu_Gel_Coat", "btnD_Solid_Color_NC", "lnklblD1_Entry_Desc_14", "Desc_14.htm")>
    <InlineData("btnMenu_Gel_Coat", "btnD_Metal_Flake_C", "lnklblD2_Entry_Desc_47", "Desc_47.htm")>
    <InlineData("btnMenu_Gel_Coat", "btnD_Non_Skid_Molded", "lnklblD3_Entry_Desc_18", "Desc_18.htm")>
    <InlineData("btnMenu_Vinyl_Stripes", "", "lnklblE1_Entry_Desc_42", "Desc_42.htm")>
    <InlineData("btnMenu_Misc", "", "btnF1_Entry_Labor_Times", "Boat Labor.htm")>
    <InlineData("btnMenu_Alum", "", "lnklblG_Desc_48", "Desc_48.htm")>
    <InlineData("btnMenu_Alum", "btnG_Alum_Repair_C", "lnklblG1_Entry_Desc_49", "Desc_49.htm")>
    Public Sub EntryScreenHelpLinkOpensItsPage(ByVal menuButton As String, ByVal screenButton As String, ByVal link As String, ByVal fileName As String)
        Dim main As mdiMain = Nothing
        Dim menu As frmMenu = StartWithEstimate(main)
        Dim forms = Global.FiberglassEstimator.My.MyProject.Forms
        Try
            Dim urls As List(Of String) = Record(forms.dlgExpDesc.wbExpDesc)
            Click(menu, menuButton)
            If screenButton <> "" Then Click(main.ActiveMdiChild, screenButton)
            Dim screen As Form = main.ActiveMdiChild
            ' The Labor Times page opens modeless; the others are modal and closed by the answerer.
            Dim titles As List(Of String) = TestEnv.AnswerDialogs(Sub() Click(screen, link))
            Assert.True(titles.Count = 1 OrElse forms.dlgExpDesc.Visible)
            Assert.Equal({Page(fileName)}, urls)
        Finally
            forms.dlgExpDesc = Nothing
            TestEnv.Close(main)
        End Try
    End Sub
End Class
