Public Class GlobalVar
    ''' <summary>
    ''' Every field here is Shared, so the process holds a single copy that all forms read and
    ''' write. Nothing synchronises access to them. Values left by one estimate stay in place for
    ''' the next until code reassigns them.
    ''' </summary>
    Public Shared AppExpired As Boolean
    Public Shared OpenError As Boolean
    Public Shared NewEstimate As Boolean
    ''' <summary>
    ''' SerialNumber and every other String field start as Nothing until assigned, so code that
    ''' calls string members on them has to allow for Nothing.
    ''' </summary>
    Public Shared SerialNumber As String
    Public Shared Version As Integer
    Public Shared ExpDate As Date
    Public Shared appl_path As String
    Public Shared fibrgest_path As String
    Public Shared FREFileName As String
    Public Shared EstimateDate As Date
    Public Shared FileChanged As Boolean
    ''' <summary>
    ''' The Char fields hold one-character codes whose meaning comes from the code that assigns
    ''' them. Until assigned they hold the Char default, not any letter.
    ''' </summary>
    Public Shared cStripes As Char
    Public Shared varComplex As Char
    Public Shared cPrintOpt As Char
    Public Shared cEvalOpt As Char
    Public Shared cCustRepairOnly As Char
    Public Shared intExpDesc As Integer

    ''' <summary>
    ''' Customer details are all text, even year, mileage and zip code, so leading zeros survive.
    ''' Any arithmetic or comparison on them has to parse the text first.
    ''' </summary>
    Public Shared wsCustNum As String
    Public Shared wsCustName As String
    Public Shared wsCustAddr1 As String
    Public Shared wsCustAddr2 As String
    Public Shared wsCustCity As String
    Public Shared wsCustST As String
    Public Shared wsCustZipCode As String
    Public Shared wsCustPhoneHome As String
    Public Shared wsCustPhoneCell As String
    Public Shared wsCustPhoneWork As String
    Public Shared wsCustEmail As String
    Public Shared wsCustMake As String
    Public Shared wsCustModel As String
    Public Shared wsCustYear As String
    Public Shared wsCustIDNum As String
    Public Shared wsCustMCLicense As String
    Public Shared wsCustMCLicenseState As String
    Public Shared wsCustMileage As String
    Public Shared wsCustColor As String
    Public Shared wsCustCondition As String

    ''' <summary>
    ''' wsInsDateOfLoss is a String, unlike EstimateDate, so its type does not check that it holds a
    ''' valid date.
    ''' </summary>
    Public Shared wsInsCompany As String
    Public Shared wsInsPolicy As String
    Public Shared wsInsClaimNum As String
    Public Shared wsInsDateOfLoss As String
    Public Shared wsInsTypeOfLoss As String
    Public Shared wsInsClaimRep As String
    Public Shared wsInsCRPhone As String
    Public Shared wsInsCRFax As String
    Public Shared wsInsCREmail As String
    Public Shared wsInsAgent As String
    Public Shared wsInsAPhone As String
    Public Shared wsInsAFax As String
    Public Shared wsInsAEmail As String
    Public Shared wsInsFileNbr As String

    ''' <summary>
    ''' These amounts are stored as text, each with its own description field. The five betterment
    ''' amount and description pairs are separate fields rather than an array, so code that totals
    ''' or clears them must name each one.
    ''' </summary>
    Public Shared wsEstDeductible As String
    Public Shared wsEstSublet As String
    Public Shared wsEstSubletDesc As String
    Public Shared wsEstDiscount As String
    Public Shared wsEstDiscountDesc As String
    Public Shared wsEstBetterment As String
    Public Shared wsEstBettermentDesc As String
    Public Shared wsEstBetterment2 As String
    Public Shared wsEstBettermentDesc2 As String
    Public Shared wsEstBetterment3 As String
    Public Shared wsEstBettermentDesc3 As String
    Public Shared wsEstBetterment4 As String
    Public Shared wsEstBettermentDesc4 As String
    Public Shared wsEstBetterment5 As String
    Public Shared wsEstBettermentDesc5 As String
    Public Shared wsEstMiscChrg As String
    Public Shared wsEstMiscChrgDesc As String
    Public Shared wsCustComment As String
    Public Shared wsCustRIW As String
    Public Shared wsCustInspection As String
    Public Shared wsEstNumber As String
    Public Shared wsInvNumber As String
    Public Shared wsEvaluation As String
    ''' <summary>
    ''' The wsRFac group follows the same layout as the customer address and contact fields, again
    ''' all as text.
    ''' </summary>
    Public Shared wsRFacNum As String
    Public Shared wsRFacName As String
    Public Shared wsRFacAddr1 As String
    Public Shared wsRFacAddr2 As String
    Public Shared wsRFacCity As String
    Public Shared wsRFacST As String
    Public Shared wsRFacZipCode As String
    Public Shared wsRFacPhone As String
    Public Shared wsRFacFax As String
    Public Shared wsRFacContact As String
    Public Shared wsRFacEmail As String
    Public Shared wsRFacLicense As String
    Public Shared wsSupplement As String

    ''' <summary>
    ''' Unlike the estimate amounts above, the cost factors, tax rates and labour rates are Decimal.
    ''' They start at zero until assigned, so any product that uses one before it is loaded comes
    ''' out as zero.
    ''' </summary>
    Public Shared wsMCOST_FACTOR_REPAIR As Decimal
    Public Shared wsMCOST_FACTOR_PAINT As Decimal
    Public Shared wsMCOST_FACTOR_GEL As Decimal
    Public Shared wsMCOST_FACTOR_SAND_BUFF As Decimal
    Public Shared wsMCOST_FACTOR_BOTTOM_PAINT As Decimal
    Public Shared wsMCOST_FACTOR_STRIPES As Decimal

    Public Shared wsSALES_TAX_RATE As Decimal
    Public Shared wsLABOR_TAX_RATE As Decimal

    Public Shared wsPAINTING_LABOR As Decimal
    Public Shared wsFIBERGLASS_LABOR As Decimal
    Public Shared wsHARDWARE_LABOR As Decimal
    Public Shared wsGEL_COAT_LABOR As Decimal

    ''' <summary>
    ''' This flag is independent of the wsEstDeductible text amount, and nothing in this class keeps
    ''' the two consistent.
    ''' </summary>
    Public Shared wsDEDUCTIBLE As Boolean

    ''' <summary>
    ''' Both integers start at 0, which is the lowest valid index of every array declared below.
    ''' </summary>
    Public Shared wsSub As Integer
    Public Shared wsSubPhoto As Integer
    Public Shared wsAns As String

    ''' <summary>
    ''' The LHRS factors are Shared fields with initialisers, not Const. They take these values once
    ''' when the class is first used, and any code may overwrite them afterwards, with the change
    ''' seen program-wide. The FIRST and ADDITIONAL fields of a pair are independent values, and
    ''' nothing here ties one to the other.
    ''' </summary>
    Public Shared LHRS_FACTOR_SB_NC_FIRST As Decimal = 0.5
    Public Shared LHRS_FACTOR_SB_NC_ADDITIONAL As Decimal = 0.25

    Public Shared LHRS_FACTOR_SD_FIRST As Decimal = 1
    Public Shared LHRS_FACTOR_SD_NC_LOW_ADDITIONAL As Decimal = 0.4
    Public Shared LHRS_FACTOR_SD_NC_HIGH_ADDITIONAL As Decimal = 0.5
    Public Shared LHRS_FACTOR_SD_C_LOW_ADDITIONAL As Decimal = 0.5
    Public Shared LHRS_FACTOR_SD_C_HIGH_ADDITIONAL As Decimal = 0.6

    Public Shared LHRS_FACTOR_FR_NC_LOW As Decimal = 3.5
    Public Shared LHRS_FACTOR_FR_NC_HIGH As Decimal = 5
    Public Shared LHRS_FACTOR_FR_C_LOW As Decimal = 5
    Public Shared LHRS_FACTOR_FR_C_HIGH As Decimal = 6
    Public Shared LHRS_FACTOR_FR_VC As Decimal = 7

    ''' <summary>
    ''' All four NC and C low/high BP factors are 1.0, and only BP_VC differs at 1.5. These are
    ''' separate fields from LHRS_FACTOR_BP_FIRST and BP_ADDITIONAL further down, so editing one set
    ''' leaves the other unchanged.
    ''' </summary>
    Public Shared LHRS_FACTOR_BP_NC_LOW As Decimal = 1.0
    Public Shared LHRS_FACTOR_BP_NC_HIGH As Decimal = 1.0
    Public Shared LHRS_FACTOR_BP_C_LOW As Decimal = 1.0
    Public Shared LHRS_FACTOR_BP_C_HIGH As Decimal = 1.0
    Public Shared LHRS_FACTOR_BP_VC As Decimal = 1.5

    Public Shared LHRS_FACTOR_LI_NC_LOW As Decimal = 1.5
    Public Shared LHRS_FACTOR_LI_NC_HIGH As Decimal = 2.0
    Public Shared LHRS_FACTOR_LI_C_LOW As Decimal = 2.0
    Public Shared LHRS_FACTOR_LI_C_HIGH As Decimal = 2.25
    Public Shared LHRS_FACTOR_LI_VC As Decimal = 2.5
    Public Shared LHRS_FACTOR_LI_ADDITIONAL As Decimal = 0.75

    Public Shared LHRS_FACTOR_RP_CM_SOLID As Decimal = 0.5
    Public Shared LHRS_FACTOR_RP_CM_METALLIC As Decimal = 1.0
    Public Shared LHRS_FACTOR_RP_BC_NC_FIRST As Decimal = 1.6
    Public Shared LHRS_FACTOR_RP_BC_NC_ADDITIONAL As Decimal = 0.22
    Public Shared LHRS_FACTOR_RP_BC_VC_FIRST As Decimal = 1.8
    Public Shared LHRS_FACTOR_RP_BC_VC_ADDITIONAL As Decimal = 0.23
    Public Shared LHRS_FACTOR_RP_CC As Decimal = 0.2
    Public Shared LHRS_FACTOR_RP_SB As Decimal = 0.3

    ''' <summary>
    ''' The white and other colour-match factors are identical across NC, C and VC (0.5 and 1.0). A
    ''' per-level difference would need only a changed value here, not a new field.
    ''' </summary>
    Public Shared LHRS_FACTOR_GC_NC_CM_WHITE As Decimal = 0.5
    Public Shared LHRS_FACTOR_GC_C_CM_WHITE As Decimal = 0.5
    Public Shared LHRS_FACTOR_GC_VC_CM_WHITE As Decimal = 0.5

    Public Shared LHRS_FACTOR_GC_NC_CM_OTHER As Decimal = 1.0
    Public Shared LHRS_FACTOR_GC_C_CM_OTHER As Decimal = 1.0
    Public Shared LHRS_FACTOR_GC_VC_CM_OTHER As Decimal = 1.0

    ''' <summary>
    ''' The first-unit values rise from 1.2 through 1.3 to 1.6, and the additional values from 0.25
    ''' through 0.275 to 0.325. Decimal holds the three-place values exactly, so four additional C
    ''' units give exactly 1.1.
    ''' </summary>
    Public Shared LHRS_FACTOR_GC_NC_FIRST As Decimal = 1.2
    Public Shared LHRS_FACTOR_GC_NC_ADDITIONAL As Decimal = 0.25

    Public Shared LHRS_FACTOR_GC_C_FIRST As Decimal = 1.3
    Public Shared LHRS_FACTOR_GC_C_ADDITIONAL As Decimal = 0.275

    Public Shared LHRS_FACTOR_GC_VC_FIRST As Decimal = 1.6
    Public Shared LHRS_FACTOR_GC_VC_ADDITIONAL As Decimal = 0.325

    Public Shared LHRS_FACTOR_GC_NC_SB As Decimal = 1.0
    Public Shared LHRS_FACTOR_GC_C_SB As Decimal = 1.0
    Public Shared LHRS_FACTOR_GC_VC_SB As Decimal = 1.0

    ''' <summary>
    ''' The NC clear pair (1.2, 0.25) matches GC_NC_FIRST and GC_NC_ADDITIONAL. The C clear
    ''' additional value of 0.28, however, differs from GC_C_ADDITIONAL's 0.275, so these pairs are
    ''' separate values and must be edited separately.
    ''' </summary>
    Public Shared LHRS_FACTOR_GC_NC_MF_FIRST As Decimal = 2.0
    Public Shared LHRS_FACTOR_GC_NC_MF_ADDITIONAL As Decimal = 0.2
    Public Shared LHRS_FACTOR_GC_NC_MF_CLEAR_FIRST As Decimal = 1.2
    Public Shared LHRS_FACTOR_GC_NC_MF_CLEAR_ADDITIONAL As Decimal = 0.25
    ''' <summary>
    ''' For both NC and C the colour-count pair starts at 0 for the first unit and carries 2.25 for
    ''' each additional one.
    ''' </summary>
    Public Shared LHRS_FACTOR_GC_NC_MF_NBR_COLOR_FIRST As Decimal = 0
    Public Shared LHRS_FACTOR_GC_NC_MF_NBR_COLOR_ADDITIONAL As Decimal = 2.25

    Public Shared LHRS_FACTOR_GC_C_MF_FIRST As Decimal = 2.1
    Public Shared LHRS_FACTOR_GC_C_MF_ADDITIONAL As Decimal = 0.25
    Public Shared LHRS_FACTOR_GC_C_MF_CLEAR_FIRST As Decimal = 1.3
    Public Shared LHRS_FACTOR_GC_C_MF_CLEAR_ADDITIONAL As Decimal = 0.28
    Public Shared LHRS_FACTOR_GC_C_MF_NBR_COLOR_FIRST As Decimal = 0
    Public Shared LHRS_FACTOR_GC_C_MF_NBR_COLOR_ADDITIONAL As Decimal = 2.25

    ''' <summary>
    ''' VC declares only a FIRST and ADDITIONAL pair here. No VC clear or colour-count fields exist
    ''' alongside those for NC and C.
    ''' </summary>
    Public Shared LHRS_FACTOR_GC_VC_MF_FIRST As Decimal = 4.0
    Public Shared LHRS_FACTOR_GC_VC_MF_ADDITIONAL As Decimal = 0.5

    Public Shared LHRS_FACTOR_GC_NC_MF_SB As Decimal = 1.0
    Public Shared LHRS_FACTOR_GC_C_MF_SB As Decimal = 1.0
    Public Shared LHRS_FACTOR_GC_VC_MF_SB As Decimal = 1.0

    Public Shared LHRS_FACTOR_GC_NC_MF_CM As Decimal = 1.0
    Public Shared LHRS_FACTOR_GC_C_MF_CM As Decimal = 1.0
    Public Shared LHRS_FACTOR_GC_VC_MF_CM As Decimal = 1.0

    Public Shared LHRS_FACTOR_GC_NS_R_FIRST As Decimal = 1.0
    Public Shared LHRS_FACTOR_GC_NS_R_ADDITIONAL As Decimal = 0.2
    Public Shared LHRS_FACTOR_GC_NS_M_FIRST As Decimal = 2.0
    Public Shared LHRS_FACTOR_GC_NS_M_ADDITIONAL As Decimal = 1.5

    Public Shared LHRS_FACTOR_BP_FIRST As Decimal = 1.0
    Public Shared LHRS_FACTOR_BP_ADDITIONAL As Decimal = 0.075

    Public Shared LHRS_FACTOR_VS_FIRST As Decimal = 0.5
    Public Shared LHRS_FACTOR_VS_ADDITIONAL As Decimal = 0.15

    ''' <summary>
    ''' The AS factors cover only NC and C at low and high, with no VC field.
    ''' </summary>
    Public Shared LHRS_FACTOR_AS_NC_LOW As Decimal = 3.0
    Public Shared LHRS_FACTOR_AS_NC_HIGH As Decimal = 4.5
    Public Shared LHRS_FACTOR_AS_C_LOW As Decimal = 4.0
    Public Shared LHRS_FACTOR_AS_C_HIGH As Decimal = 5.5

    Public Shared LHRS_FACTOR_MCG_2_FIRST As Decimal = 0.4
    Public Shared LHRS_FACTOR_MCG_2_ADDITIONAL As Decimal = 0.25
    Public Shared LHRS_FACTOR_MCG_4_FIRST As Decimal = 0.5
    Public Shared LHRS_FACTOR_MCG_4_ADDITIONAL As Decimal = 0.35

    Public Shared LHRS_FACTOR_MFR_1_FIRST As Decimal = 0.75
    Public Shared LHRS_FACTOR_MFR_1_ADDITIONAL As Decimal = 0.5
    Public Shared LHRS_FACTOR_MFR_2_FIRST As Decimal = 1.0
    Public Shared LHRS_FACTOR_MFR_2_ADDITIONAL As Decimal = 0.75

    ''' <summary>
    ''' In the SC and MC pairs the ADDITIONAL value exceeds the FIRST value (2.5 against 0.5, 3.0
    ''' against 1.0). The NC and VC pairs are distinct from the RP_BC pairs above, for example 2.4
    ''' here against 1.6 there for the NC first value.
    ''' </summary>
    Public Shared LHRS_FACTOR_BC_SC_FIRST As Decimal = 0.5
    Public Shared LHRS_FACTOR_BC_SC_ADDITIONAL As Decimal = 2.5
    Public Shared LHRS_FACTOR_BC_MC_FIRST As Decimal = 1.0
    Public Shared LHRS_FACTOR_BC_MC_ADDITIONAL As Decimal = 3.0
    Public Shared LHRS_FACTOR_BC_NC_FIRST As Decimal = 2.4
    Public Shared LHRS_FACTOR_BC_NC_ADDITIONAL As Decimal = 0.26
    Public Shared LHRS_FACTOR_BC_VC_FIRST As Decimal = 2.6
    Public Shared LHRS_FACTOR_BC_VC_ADDITIONAL As Decimal = 0.27

    ' Estimate file Definitions
    Public Shared wsRecType(200) As String
    ''' <summary>
    ''' Each line-item array is declared with upper bound 200, so it holds 201 entries at indices 0
    ''' to 200. Index 201 raises IndexOutOfRangeException. All the arrays share that bound, so one
    ''' index picks the matching entry in each.
    ''' </summary>
    Public Shared wsDesc(200) As String
    ''' <summary>
    ''' Hours and material amounts are held as text, and any unfilled slot is Nothing. Totalling
    ''' code must parse each entry and allow for Nothing before doing arithmetic.
    ''' </summary>
    Public Shared wsLbrHrsLow(200) As String
    Public Shared wsLbrHrsHigh(200) As String
    Public Shared wsMatLow(200) As String
    Public Shared wsMatHigh(200) As String
    Public Shared wsUseHigh(200) As String
    ''' <summary>
    ''' Every slot of wsOpt starts at 0 and every slot of wsPrint starts at False until assigned.
    ''' </summary>
    Public Shared wsOpt(200) As Integer
    Public Shared wsPrint(200) As Boolean

    ''' <summary>
    ''' The F1 to F4 square-foot and low/high hour columns are text and use the same 0 to 200 index
    ''' range as the arrays above.
    ''' </summary>
    Public Shared wsF1SqFt(200) As String
    Public Shared wsF2SqFt(200) As String
    Public Shared wsF3SqFt(200) As String
    Public Shared wsF4SqFt(200) As String
    Public Shared wsF1LHrs(200) As String
    Public Shared wsF1HHrs(200) As String
    Public Shared wsF2LHrs(200) As String
    Public Shared wsF2HHrs(200) As String
    Public Shared wsF3LHrs(200) As String
    Public Shared wsF3HHrs(200) As String
    Public Shared wsF4LHrs(200) As String
    Public Shared wsF4HHrs(200) As String
    Public Shared wsBBLHrs(200) As String
    Public Shared wsBBHHrs(200) As String
    Public Shared wsSBHrs(200) As String
    Public Shared wsCCHrs(200) As String
    Public Shared wsCMHrs(200) As String
    Public Shared wsICCLHrs(200) As String
    Public Shared wsICCHHrs(200) As String
    ''' <summary>
    ''' The override columns are stored as text, separately from the computed hours and materials,
    ''' so both values remain available for each line.
    ''' </summary>
    Public Shared wsLbrHrsOvr(200) As String
    Public Shared wsMatOvr(200) As String
    ''' <summary>
    ''' The two photo arrays have upper bound 24, giving 25 entries at indices 0 to 24, so index 25
    ''' is out of range. A path and its comment share one index.
    ''' </summary>
    Public Shared wsPhotoFilePath(24) As String
    Public Shared wsPhotoComment(24) As String
    ''' <summary>
    ''' wsPartNbr has the same 201 slots as the other line-item arrays.
    ''' </summary>
    Public Shared wsPartNbr(200) As String
    ''' <summary>
    ''' The explicit False matches the Boolean default. Being one flag for the whole process, it
    ''' stays set once set until some code clears it.
    ''' </summary>
    Public Shared wsXMLerror As Boolean = False

End Class
