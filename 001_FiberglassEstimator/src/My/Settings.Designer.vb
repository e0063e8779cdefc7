Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("14.00")>  _
        Public Property MCOST_FACTOR_REPAIR() As String
            Get
                Return CType(Me("MCOST_FACTOR_REPAIR"),String)
            End Get
            Set
                Me("MCOST_FACTOR_REPAIR") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("23.00")>  _
        Public Property MCOST_FACTOR_PAINT() As String
            Get
                Return CType(Me("MCOST_FACTOR_PAINT"),String)
            End Get
            Set
                Me("MCOST_FACTOR_PAINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property COMPANY_NAME() As String
            Get
                Return CType(Me("COMPANY_NAME"),String)
            End Get
            Set
                Me("COMPANY_NAME") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ADDRESS_1() As String
            Get
                Return CType(Me("ADDRESS_1"),String)
            End Get
            Set
                Me("ADDRESS_1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ADDRESS_2() As String
            Get
                Return CType(Me("ADDRESS_2"),String)
            End Get
            Set
                Me("ADDRESS_2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CITY() As String
            Get
                Return CType(Me("CITY"),String)
            End Get
            Set
                Me("CITY") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property STATE() As String
            Get
                Return CType(Me("STATE"),String)
            End Get
            Set
                Me("STATE") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ZIP_CODE() As String
            Get
                Return CType(Me("ZIP_CODE"),String)
            End Get
            Set
                Me("ZIP_CODE") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PHONE() As String
            Get
                Return CType(Me("PHONE"),String)
            End Get
            Set
                Me("PHONE") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property FAX() As String
            Get
                Return CType(Me("FAX"),String)
            End Get
            Set
                Me("FAX") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property WEBSITE() As String
            Get
                Return CType(Me("WEBSITE"),String)
            End Get
            Set
                Me("WEBSITE") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CONTACT_NAME() As String
            Get
                Return CType(Me("CONTACT_NAME"),String)
            End Get
            Set
                Me("CONTACT_NAME") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.06")>  _
        Public Property SALES_TAX_RATE() As String
            Get
                Return CType(Me("SALES_TAX_RATE"),String)
            End Get
            Set
                Me("SALES_TAX_RATE") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12.00")>  _
        Public Property MCOST_FACTOR_SAND_BUFF() As String
            Get
                Return CType(Me("MCOST_FACTOR_SAND_BUFF"),String)
            End Get
            Set
                Me("MCOST_FACTOR_SAND_BUFF") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.00")>  _
        Public Property LABOR_TAX_RATE() As String
            Get
                Return CType(Me("LABOR_TAX_RATE"),String)
            End Get
            Set
                Me("LABOR_TAX_RATE") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("75.00")>  _
        Public Property PAINTING_LABOR() As String
            Get
                Return CType(Me("PAINTING_LABOR"),String)
            End Get
            Set
                Me("PAINTING_LABOR") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("75.00")>  _
        Public Property FIBERGLASS_LABOR() As String
            Get
                Return CType(Me("FIBERGLASS_LABOR"),String)
            End Get
            Set
                Me("FIBERGLASS_LABOR") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("75.00")>  _
        Public Property HARDWARE_LABOR() As String
            Get
                Return CType(Me("HARDWARE_LABOR"),String)
            End Get
            Set
                Me("HARDWARE_LABOR") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("75.00")>  _
        Public Property GEL_COAT_LABOR() As String
            Get
                Return CType(Me("GEL_COAT_LABOR"),String)
            End Get
            Set
                Me("GEL_COAT_LABOR") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25.00")>  _
        Public Property MCOST_FACTOR_BOTTOM_PAINT() As String
            Get
                Return CType(Me("MCOST_FACTOR_BOTTOM_PAINT"),String)
            End Get
            Set
                Me("MCOST_FACTOR_BOTTOM_PAINT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("30.00")>  _
        Public Property MCOST_FACTOR_STRIPES() As String
            Get
                Return CType(Me("MCOST_FACTOR_STRIPES"),String)
            End Get
            Set
                Me("MCOST_FACTOR_STRIPES") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property DEDUCTIBLE() As String
            Get
                Return CType(Me("DEDUCTIBLE"),String)
            End Get
            Set
                Me("DEDUCTIBLE") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property CALLUPGRADE() As String
            Get
                Return CType(Me("CALLUPGRADE"),String)
            End Get
            Set
                Me("CALLUPGRADE") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DISCLAIMER() As String
            Get
                Return CType(Me("DISCLAIMER"),String)
            End Get
            Set
                Me("DISCLAIMER") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property NEXT_INVOICE_NUMBER() As String
            Get
                Return CType(Me("NEXT_INVOICE_NUMBER"),String)
            End Get
            Set
                Me("NEXT_INVOICE_NUMBER") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LOGO() As String
            Get
                Return CType(Me("LOGO"),String)
            End Get
            Set
                Me("LOGO") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SHOW_LABOR_RATE() As String
            Get
                Return CType(Me("SHOW_LABOR_RATE"),String)
            End Get
            Set
                Me("SHOW_LABOR_RATE") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ADDITIONAL_DISCLAIMER() As String
            Get
                Return CType(Me("ADDITIONAL_DISCLAIMER"),String)
            End Get
            Set
                Me("ADDITIONAL_DISCLAIMER") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TAX_ID() As String
            Get
                Return CType(Me("TAX_ID"),String)
            End Get
            Set
                Me("TAX_ID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property CUST_AUTH() As String
            Get
                Return CType(Me("CUST_AUTH"),String)
            End Get
            Set
                Me("CUST_AUTH") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property CLOSE_PROGRAM_OPTION() As String
            Get
                Return CType(Me("CLOSE_PROGRAM_OPTION"),String)
            End Get
            Set
                Me("CLOSE_PROGRAM_OPTION") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property LOCATION_X() As String
            Get
                Return CType(Me("LOCATION_X"),String)
            End Get
            Set
                Me("LOCATION_X") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property LOCATION_Y() As String
            Get
                Return CType(Me("LOCATION_Y"),String)
            End Get
            Set
                Me("LOCATION_Y") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EMAIL() As String
            Get
                Return CType(Me("EMAIL"),String)
            End Get
            Set
                Me("EMAIL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property TAX_MATERIALS() As String
            Get
                Return CType(Me("TAX_MATERIALS"),String)
            End Get
            Set
                Me("TAX_MATERIALS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1001")>  _
        Public Property NEXT_ESTIMATE_NUMBER() As String
            Get
                Return CType(Me("NEXT_ESTIMATE_NUMBER"),String)
            End Get
            Set
                Me("NEXT_ESTIMATE_NUMBER") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("19.00")>  _
        Public Property MCOST_FACTOR_GEL() As String
            Get
                Return CType(Me("MCOST_FACTOR_GEL"),String)
            End Get
            Set
                Me("MCOST_FACTOR_GEL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Update_MCOST_111229() As String
            Get
                Return CType(Me("Update_MCOST_111229"),String)
            End Get
            Set
                Me("Update_MCOST_111229") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.FiberglassEstimator.My.MySettings
            Get
                Return Global.FiberglassEstimator.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
