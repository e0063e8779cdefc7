<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmB2_Entry
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lnklblB2_Entry_Desc_33 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblB2_Entry_20 As System.Windows.Forms.Label
    Friend WithEvents lblB2_Entry_21 As System.Windows.Forms.Label
    Friend WithEvents lblB2_Entry_22 As System.Windows.Forms.Label
    Friend WithEvents lblB2_Entry_23 As System.Windows.Forms.Label
    Friend WithEvents lblB2_Entry_24 As System.Windows.Forms.Label
    Friend WithEvents lblB2_Entry_25 As System.Windows.Forms.Label
    Friend WithEvents lblB2_Entry_2 As System.Windows.Forms.Label
    Friend WithEvents lnklblB2_Entry_Desc_36 As System.Windows.Forms.LinkLabel
    Friend WithEvents lnklblB2_Entry_Desc_37 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblB2_Entry_13 As System.Windows.Forms.Label
    Friend WithEvents lblB2_Entry_15 As System.Windows.Forms.Label
    Friend WithEvents lblB2_Entry_14 As System.Windows.Forms.Label
    Friend WithEvents txtB2_Entry_Ovr_Mat As System.Windows.Forms.TextBox
    Friend WithEvents txtB2_Entry_Ovr_Hrs As System.Windows.Forms.TextBox
    Friend WithEvents cbxB2_Entry_Cabin As System.Windows.Forms.CheckBox
    Friend WithEvents lnklblB2_Entry_Desc_38 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtB2_Entry_Hrs6 As System.Windows.Forms.TextBox
    Friend WithEvents cbxB2_Entry_Average As System.Windows.Forms.CheckBox
    Friend WithEvents cbxB2_Entry_High As System.Windows.Forms.CheckBox
    Friend WithEvents lblB2_Entry_6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lnklblB2_Entry_Desc_44 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtB2_Entry_Count As System.Windows.Forms.TextBox

    ''' <summary>
    ''' A class-level Dim makes these fields Private to the form. They keep their values across
    ''' event handlers for the whole life of the form instance. Until assigned they read as False,
    ''' False, Nothing elements and zero.
    ''' </summary>
    Dim input_error As Boolean
    Dim swEst As Boolean
    ''' <summary>
    ''' In Visual Basic the 5 is the upper index, not the length, so each array holds six strings at
    ''' indices 0 through 5. Elements stay Nothing until assigned, so code that reads them must cope
    ''' with Nothing.
    ''' </summary>
    Dim lhrs_low(5) As String
    Dim lhrs_high(5) As String
    ''' <summary>
    ''' Decimal keeps the area free of binary floating-point rounding. It starts at 0 before
    ''' anything is stored.
    ''' </summary>
    Dim sq_ft As Decimal

    ''' <summary>
    ''' InitializeComponent creates and places the controls. Until it has run, every WithEvents
    ''' control field above is Nothing, so no code that touches a control may come before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, not from the finalizer, so owned
        ' components are released only on that path. components can be Nothing when the form owns
        ' no container-tracked components, which the IsNot check guards against.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, whatever the value of disposing. It lets Form release
        ' its window handle and the child controls it owns.
        MyBase.Dispose(disposing)
    End Sub
End Class
