' The program's enums and enum-like holders that the code compares, concatenates into SQL or
' uses as Case labels, with values chosen from the code's own literals and comments.
'
' Editions (lg_Edition): 1 Lite, 2 Basic, 3 Standard, 4 Professional, 5 Enterprise (SQL Server,
' teams), 7 Premium (SQL Server); 6 is unclear in the code. Licence types (lg_LicenseType):
' 1 trial/free, 3 SQL Server database.
'
' Module IDs (Modules.modID / ProfileRights.modID) - the seed rows must use these numbers:
'   1 Parameter            2 Employee              3 Team                  4 Product
'   5 Customer             6 Tax                   7 Org Lead              8 Brand
'   9 Org Assign          10 Org Follow-up        11 Org Closure          12 Terms
'  13 Org Re-open         14 Org Re-assign        15 My Quotation         16 Org Upload Product
'  17 Team Lead (new)     18 Org Upload Brand     19 Org Upload Customer  20 Org Upload Lead
'  21 Data Backup         22 Data Restore         23 Attachment Backup    24 Profile
'  25 Org Reports         26 My Reports           27 My Lead              28 Attachment Restore
'  29 My Change Password  30 My Registered To     31 Org Email            32 Org SMS
'  33 Org Upload Param.   34 Org Lead History     35 My MIS               36 My SMS
'  37 My Email            38 My Follow-up         39 My Closure           40 My Profile
'  41 My Lead History     42 My Dashboard         43 Team Re-assign       44 Team MIS
'  45 Org MIS             46 Team Closure         47 Team Assign          48 Org Mailing (control panel)
'  49 Team Re-open        50 Team Reports         51 Upgrade (create database)
'  52 Team Lead History   53 Adhoc Lead History   54 Control Panel (upgrade data version)
'  55 Settings            56 Coordinator MIS      57 Adhoc MIS            58 My Upload
'  59 My Monthly Report   60 Team Monthly Report  61 Org Monthly Report   62 Team Dashboard
'  63 Force Logout        64 Org Quotation        65 My Re-assign         66 Org Dashboard
'  71 Coordinator Lead    72 Coordinator Follow-up 73 Coordinator Closure 74 Coordinator Reports
'  76 Team Follow-up      77 Adhoc Reports        78 Coordinator Quotation 79 Team Quotation
'  81 Team Upload Lead    84 My Re-open
' (frmProfileRights filters IDs up to 84; 67-70, 75, 80, 82, 83 are not used by the code.)

''' <summary>Module IDs enabling the main menu tools (frmMain.wp_CheckViewRights).</summary>
Public Enum PR_Modules
    PARAMETER = 1
    EMPLOYEE = 2
    TEAM = 3
    PRODUCT = 4
    CUSTOMER = 5
    TAX = 6
    ORG_LEAD = 7
    BRAND = 8
    ORG_ASSIGN = 9
    ORG_FOLLOW_UP = 10
    ORG_CLOSURE = 11
    TERMS = 12
    ORG_RE_OPEN = 13
    ORG_RE_ASSIGNMENT = 14
    MY_QUOTATION_PREPARE = 15
    ORG_UPLOAD_PRODUCT = 16
    TEAM_LEAD = 17
    ORG_UPLOAD_BRAND = 18
    ORG_UPLOAD_CUSTOMER = 19
    ORG_UPLOAD_ENQUIRY_LEAD = 20
    DATABACKUP = 21
    DATARESTORE = 22
    BACKUP_ATTACH = 23
    PROFILE = 24
    ORG_UTILITIES = 25
    MY_REPORTS = 26
    MY_LEAD = 27
    RESTORE_ATTACH = 28
    MY_CHANGE_PASS = 29
    MY_REGISTERED = 30
    ORG_EMAIL = 31
    ORG_SMS = 32
    ORG_UPLOAD_PARAMETER = 33
    ORG_ENQUIRY_HISTORY = 34
    MY_MIS = 35
    MY_SMS = 36
    MY_EMAIL = 37
    MY_FOLLOW_UP = 38
    MY_CLOSURE = 39
    MY_PROFILE = 40
    MY_ENQUIRY_HISTORY = 41
    MY_DASHBOARD = 42
    TEAM_RE_ASSIGNMENT = 43
    TEAM_MIS = 44
    ORG_MIS = 45
    TEAM_CLOSURE = 46
    TEAM_ASSIGN = 47
    ORG_MAILLING = 48
    TEAM_RE_OPEN = 49
    TEAM_REPORTS = 50
    UPGRADE = 51
    TEAM_ENQUIRY_HISTORY = 52
    ADHOC_HISTORY = 53
    CONTROL_PANEL = 54
    SETTINGS = 55
    COORDINATOR_MIS = 56
    ADHOC_MIS = 57
    MY_UPLOAD = 58
    MY_MONTHLY_REPORT = 59
    TEAM_MONTHLY_REPORT = 60
    ORG_MONTHLY_REPORT = 61
    TEAM_DASHBOARD = 62
    CHECK_ADMIN_TANK = 63
    ORG_QUOTATION = 64
    MY_UTILITY_REASSIGN = 65
    ORG_DASHBOARD = 66
    COORDINATOR_LEAD = 71
    COORDINATOR_FOLLOWUP = 72
    COORDINATOR_CLOSURE = 73
    COORDINATOR_REPORT = 74
    TEAM_FOLLOWUP = 76
    ADHOC_REPORT = 77
    COORDINATOR_QUOTATION = 78
    TEAM_QUOTATION = 79
    UPLOAD_LEAD = 81
    MY_UTILITY_REOPEN = 84
End Enum

''' <summary>Module IDs read through gf_GetModuleRights and ProfileRights queries.</summary>
Public Enum eModules
    Enquiry = PR_Modules.PARAMETER
    Organization_Master_Brand = PR_Modules.BRAND
    Organization_Master_Terms = PR_Modules.TERMS
    My_Reports_MIS = PR_Modules.MY_MIS
    Coordinator_Reports_MIS = PR_Modules.COORDINATOR_MIS
    Team_Reports_Team_MIS = PR_Modules.TEAM_MIS
    Adhoc_Reports_MIS = PR_Modules.ADHOC_MIS
    Organization_Reports_MIS = PR_Modules.ORG_MIS
End Enum

Public Enum eModule
    LeadPriority = PR_Modules.PARAMETER
End Enum

''' <summary>Also spelled MODULES in the code (one name in Visual Basic).</summary>
Public Enum Modules
    Employees = PR_Modules.EMPLOYEE
    ETP_PROFILE_RIGHTS = PR_Modules.PROFILE
End Enum

Public Enum MODULES_
    ReAssign_My = PR_Modules.MY_UTILITY_REASSIGN
    ReAssign_Team = PR_Modules.TEAM_RE_ASSIGNMENT
    ReAssign_Organization = PR_Modules.ORG_RE_ASSIGNMENT
End Enum

#Region "Editions (compared with lg_Edition)"

Public Enum AllEditions
    Organization = 5
End Enum

Public Enum Edition
    CORPORATE = 4
    ENTERPRISE = 5
    ENTERPRISE_TRIAL = 7
End Enum

Public Enum EditionList
    ProjectManagement = 5
End Enum

Public Enum Editions
    Professional = 2
    Standard = 3
    Enterprise = 4
    CloudPremium = 5
    Cloud = 6
    Extension = 7
End Enum

Public Enum eEdition
    Marathon = 1
    Sprint = 2
    Sprint2020 = 3
    Enterprise = 4
    EnterpriseSprint2025 = 5
    Pro = 5
    PM = 5
    Proffessional = 5
    Manufactury = 7
    IndusSales = 7
End Enum

Public Enum eEditions
    Edition_XL = 5
End Enum

Public Enum eFileName
    Premium = 7
End Enum

Public Enum EnmEdition
    Team = 1
    TeamADM = 2
    AllAccess = 4
    Enterprise = 5
    OrgADM = 7
End Enum

''' <summary>Spelled EnumEdition and enumEdition in the code (one name in Visual Basic).</summary>
Public Enum EnumEdition
    Standard = 1
    Professional = 2
    SwitchToProf = 3
    Enterprise = 5
    OrganizationEdition = 5
    Pro = 5
End Enum

''' <summary>Spelled GE_Edition and ge_Edition in the code (one name in Visual Basic).</summary>
Public Enum GE_Edition
    Y = 1
    W = 2
    X = 3
    Standard = 3
    U = 4
    S = 5
    Elite = 5
    V = 7
End Enum

Public Enum glEdition
    Standard = 1
    Pro = 3
    Advanced = 4
    Enterprise = 5
    Professional = 5
    Admin = 7
End Enum

Public Enum eQTEdition
    PRO = 5
End Enum

Public Enum enumQPLSEdition
    Standard = 1
    QD = 3
    QuotationTracker = 4
    QPPRO = 5
    QPAdvanced = 7
End Enum

''' <summary>Spelled LICENSE and License in the code (one name in Visual Basic); Trial is a
''' licence type, the rest are editions.</summary>
Public Enum LICENSE
    Trial = 1
    Lite = 1
    Standard = 2
    Free = 3
    Pro = 4
    Team = 5
End Enum

Public Enum products
    Core = 1
    CorePlus = 2
    Nettrac = 3
    MSME = 4
    Proffesional = 5
    Multimax = 7
End Enum

Public Module mdlGeneralFunctions
    Public Enum PredefinedApplicationHavingOneEdition
        StarterEdition = 1
        BusinessEdition = 2
        EnterpriseEdition = 5
    End Enum
End Module

Public NotInheritable Class GALBETIA_PRODUCT
    Public Enum Edition
        Lite = 1
        Basic = 2
        Standard = 3
        Professional = 4
        SQLEnterprise = 5
        ProEnterprise = 6
        Enterprise = 7
    End Enum
    Public Enum LicenseType
        Free = 1
    End Enum
End Class

Public NotInheritable Class clsEdition
    Public Enum eEdition
        Lite = 1
        Basic = 2
        Standard = 3
        Professional = 4
        Enterprise = 5
        Trial = 6
    End Enum
    ''' <summary>Row IDs of the customer search combo (frmCustomer).</summary>
    Public Enum eEditionModules
        Team = 3
    End Enum
End Class

Public NotInheritable Class clsProduct
    Public Enum enumEdition
        IntegraMIS = 5
    End Enum
End Class

Public NotInheritable Class clsUserGroupRightDetail
    Public Enum EditionType
        [Single] = 5
    End Enum
End Class

Partial Public Class clsApp
    Public Enum enumEdition
        Basic = 1
        Labour = 2
        WFP = 3
        PurchaseManagement = 4
        Professional = 5
        Manufacturing = 7
    End Enum
    ''' <summary>Enquiry.enqStatus_syscID values.</summary>
    Public Enum EnquiryStatus
        LeadCancel = 3
    End Enum
End Class

#End Region

#Region "Licence types (compared with lg_LicenseType)"

Public Enum eLicenseType
    Trial = 1
    Owner = 3
End Enum

Public Enum GE_LicenseType
    Trial = 1
End Enum

Public Enum EditionType
    TrialEntry = 1
End Enum

Public Enum enumLicType
    Rental = 3
End Enum

Public Enum EnumLicense
    SemiRent = 2
End Enum

Public Enum eQTLicenseType
    Demo = 1
End Enum

#End Region

#Region "Code tables and settings rows"

''' <summary>Enquiry.enqStatus_syscID values (0 = open).</summary>
Public Enum enStatus
    Open = 0
    Won = 1
    Lost = 2
    Cancelled = 3
End Enum

Public Enum eLeadStatus
    Won = 1
    Lost = 2
    Cancel = 3
End Enum

''' <summary>LastNo.lnoType_lstID values.</summary>
Public Enum LastNoTypes
    Quotation = 1
End Enum

''' <summary>SystemSettingsChild.sscID values.</summary>
Public Enum System_Settings_Child_ID
    DMS = 2
    DMS_FTP = 3
    Backup_Path = 5
    CP_SMS_CUST = 6
    CP_SMS_EMP = 7
    Email_Setting_Customer = 8
    Email_Setting_Employee = 9
    Financial_Year = 10
End Enum

Public Enum sscValues
    SMSSign_Employee = 7
    EmailSign_Employee = 9
End Enum

Public Enum sscID
    ReportTitle = 11
End Enum

Public Enum lg_SystemSettingChildID
    RptHeader = 11
End Enum

''' <summary>usrParent.usrpID values.</summary>
Public Enum usrValues
    CustomerType = 1
    Source = 2
    Priority = 11
    Region = 8
    LeadType = 10
    LeadStage = 12
End Enum

Public Enum EnmParent
    CustType = 1
    Source = 2
    Priority = 11
    Region = 8
    LeadType = 10
    Stage = 12
End Enum

#End Region

#Region "Search combo row IDs and grid column positions (FrmQuotationShowLead)"

Public Enum EnmSearchCombo
    Customer = 1
    CustomerType = 2
    Region = 3
    LeadType = 4
    Source = 5
    Priority = 6
    LeadStage = 7
    AssignedTo = 8
End Enum

Public Enum EnmSearchText
    Mobile = 4
    Website = 6
    ReferredBy = 7
End Enum

''' <summary>Column positions of the lead query in FrmQuotationShowLead.</summary>
Public Enum EnmLeadSerach
    enqID = 0
    enqNo = 1
    enqDate = 2
    enqName = 3
    enqContactPerson = 4
    enqAddress = 5
    enqTelPhone = 6
    enqMobile = 7
    enqEmail = 8
    EnqRegion = 9
    teaName = 10
    empName = 11
End Enum

#End Region

''' <summary>MIS tree node names (frmMyMIS.tvMIS) of the percentage reports. The tree compares
''' node names as text, so these are text constants.</summary>
Public NotInheritable Class enMIS
    Public Const OwnOver_Avgtime_Percentage As String = "OwnOver_Avgtime_Percentage"
    Public Const OwnOver_Percentage As String = "OwnOver_Percentage"
    Public Const OwnProj_percentage As String = "OwnProj_percentage"
    Public Const OwnProgress_Percentage As String = "OwnProgress_Percentage"
    Public Const EmpOver_Avgtime_Percentage As String = "EmpOver_Avgtime_Percentage"
    Public Const EMPOver_Percentage As String = "EMPOver_Percentage"
    Public Const EmpProj_percentage As String = "EmpProj_percentage"
End Class
