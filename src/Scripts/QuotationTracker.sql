-- QuotationTracker database: tables and first rows (data version 10).
-- Run by frmCreateDatabase.wp_RunScripts_10 inside an existing, empty database: one batch per statement,
-- batches separated by lines holding only GO. No foreign keys are declared (the program stores 0 for "none"
-- and deletes parents before children). Seeded administrator: login admin, password admin (stored plain,
-- as frmEmployee and frmChangePassword store passwords).
CREATE TABLE [AdhocEmployee] (
    [AteID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ateReportingTo_EmpID] BIGINT NULL DEFAULT 0,
    [empID] BIGINT NULL DEFAULT 0
)
GO

CREATE TABLE [AdhocTeam] (
    [AttID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [attReportingTo_EmpID] BIGINT NULL DEFAULT 0,
    [tID] BIGINT NULL DEFAULT 0
)
GO

CREATE TABLE [Brand] (
    [bndID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [bndAddress] NVARCHAR(MAX) NULL DEFAULT '',
    [bndContactPerson] NVARCHAR(255) NULL DEFAULT '',
    [bndEmail] NVARCHAR(255) NULL DEFAULT '',
    [bndFaxNo] NVARCHAR(255) NULL DEFAULT '',
    [bndIsActive] BIT NULL DEFAULT 0,
    [bndMobileNo] NVARCHAR(255) NULL DEFAULT '',
    [bndName] NVARCHAR(255) NULL DEFAULT '',
    [bndNotes] NVARCHAR(MAX) NULL DEFAULT '',
    [bndTelephone] NVARCHAR(255) NULL DEFAULT '',
    [bndWebsite] NVARCHAR(255) NULL DEFAULT ''
)
GO

CREATE TABLE [ColdCall] (
    [ID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO

CREATE TABLE [ColdCallFollowup] (
    [ID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO

CREATE TABLE [Customer] (
    [cusID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [cusAddress] NVARCHAR(MAX) NULL DEFAULT '',
    [cusContactPerson] NVARCHAR(255) NULL DEFAULT '',
    [cusEmail] NVARCHAR(255) NULL DEFAULT '',
    [cusFaxNo] NVARCHAR(255) NULL DEFAULT '',
    [cusIsActive] BIT NULL DEFAULT 0,
    [cusMobileNo] NVARCHAR(255) NULL DEFAULT '',
    [cusName] NVARCHAR(255) NULL DEFAULT '',
    [cusRegion_usrcID] BIGINT NULL DEFAULT 0,
    [cusRemarks] NVARCHAR(MAX) NULL DEFAULT '',
    [cusTax] NVARCHAR(255) NULL DEFAULT '',
    [cusTelNo] NVARCHAR(255) NULL DEFAULT '',
    [cusType_usrcID] BIGINT NULL DEFAULT 0,
    [cusWebsite] NVARCHAR(255) NULL DEFAULT '',
    [tID] BIGINT NULL DEFAULT 0
)
GO

CREATE TABLE [CustomerContact] (
    [cConID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [cConAddress] NVARCHAR(MAX) NULL DEFAULT '',
    [cConDesignation] NVARCHAR(255) NULL DEFAULT '',
    [cConEmailID] NVARCHAR(255) NULL DEFAULT '',
    [cConMobile] NVARCHAR(255) NULL DEFAULT '',
    [cConName] NVARCHAR(255) NULL DEFAULT '',
    [cConTelephone] NVARCHAR(255) NULL DEFAULT '',
    [cusID] BIGINT NULL DEFAULT 0
)
GO

CREATE TABLE [CustomerContacts] (
    [ID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO

CREATE TABLE [CustomerImpDates] (
    [ID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO

CREATE TABLE [DataVersion] (
    [davID] BIGINT NOT NULL PRIMARY KEY
)
GO

CREATE TABLE [Employee] (
    [empID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [empAddress] NVARCHAR(MAX) NULL DEFAULT '',
    [empAssignLeads] BIT NULL DEFAULT 0,
    [empCoordinator_empID] BIGINT NULL DEFAULT 0,
    [empDefaultTeam_tid] BIGINT NULL DEFAULT 0,
    [empDesignation_usrcID] BIGINT NULL DEFAULT 0,
    [empEmail] NVARCHAR(255) NULL DEFAULT '',
    [empEmailLead] BIT NULL DEFAULT 0,
    [empIsActive] BIT NULL DEFAULT 0,
    [empJoinDate] DATETIME NULL,
    [empLastLoginDate] DATETIME NULL,
    [empLeaveDate] DATETIME NULL,
    [empLoginID] NVARCHAR(255) NULL DEFAULT '',
    [empMobileNo] NVARCHAR(255) NULL DEFAULT '',
    [empMonthlyTarget] DECIMAL(18,2) NULL DEFAULT 0,
    [empName] NVARCHAR(255) NULL DEFAULT '',
    [empPassword] NVARCHAR(255) NULL DEFAULT '',
    [empReason_usrcID] BIGINT NULL DEFAULT 0,
    [empRemarks] NVARCHAR(MAX) NULL DEFAULT '',
    [empShowCustomer_syscID] BIGINT NULL DEFAULT 0,
    [empShowNoTeam] BIT NULL DEFAULT 0,
    [empSMSLead] BIT NULL DEFAULT 0,
    [empTelNo] NVARCHAR(255) NULL DEFAULT '',
    [profID] BIGINT NULL DEFAULT 0,
    [UsrSessionID] NVARCHAR(255) NULL DEFAULT ''
)
GO

CREATE TABLE [Enquiry] (
    [enqID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [cusID] BIGINT NULL DEFAULT 0,
    [empID] BIGINT NULL DEFAULT 0,
    [enqAddress] NVARCHAR(MAX) NULL DEFAULT '',
    [enqAmount] DECIMAL(18,2) NULL DEFAULT 0,
    [enqAmountPaid] DECIMAL(18,2) NULL DEFAULT 0,
    [enqAttendedBy] NVARCHAR(255) NULL DEFAULT '',
    [enqBankName] NVARCHAR(255) NULL DEFAULT '',
    [enqBookedAmount] DECIMAL(18,2) NULL DEFAULT 0,
    [enqChequeNo] NVARCHAR(255) NULL DEFAULT '',
    [enqClosureDate] DATETIME NULL,
    [enqContactPerson] NVARCHAR(255) NULL DEFAULT '',
    [enqCustType_usrcID] BIGINT NULL DEFAULT 0,
    [enqDate] DATETIME NULL,
    [enqEmail] NVARCHAR(255) NULL DEFAULT '',
    [enqIncentive] DECIMAL(18,2) NULL DEFAULT 0,
    [enqIsReminderNeeded] BIT NULL DEFAULT 0,
    [enqMoblie] NVARCHAR(255) NULL DEFAULT '',
    [enqName] NVARCHAR(255) NULL DEFAULT '',
    [enqNextFupDate] DATETIME NULL,
    [enqNextFupRemarks] NVARCHAR(MAX) NULL DEFAULT '',
    [enqNextFupTime] NVARCHAR(20) NULL DEFAULT '',
    [enqPaymentDate] DATETIME NULL,
    [enqPaymentRemark] NVARCHAR(MAX) NULL DEFAULT '',
    [enqPaymentType_usrcID] BIGINT NULL DEFAULT 0,
    [enqPriority_usrcID] BIGINT NULL DEFAULT 0,
    [enqReason_usrcID] BIGINT NULL DEFAULT 0,
    [enqRefferredBy] NVARCHAR(255) NULL DEFAULT '',
    [enqRegion_usrcID] BIGINT NULL DEFAULT 0,
    [enqRemarks] NVARCHAR(MAX) NULL DEFAULT '',
    [enqRemindBefore_syscID] BIGINT NULL DEFAULT 0,
    [enqRemindOn] DATETIME NULL,
    [enqSource_usrcID] BIGINT NULL DEFAULT 0,
    [enqStage_usrcID] BIGINT NULL DEFAULT 0,
    [enqStatus_syscID] BIGINT NULL DEFAULT 0,
    [enqStatusDate] DATETIME NULL,
    [enqStatusRemarks] NVARCHAR(MAX) NULL DEFAULT '',
    [enqTelephone] NVARCHAR(255) NULL DEFAULT '',
    [enqTime] NVARCHAR(20) NULL DEFAULT '',
    [enqType_usrcID] BIGINT NULL DEFAULT 0,
    [enqWebsite] NVARCHAR(255) NULL DEFAULT '',
    [tID] BIGINT NULL DEFAULT 0
)
GO

CREATE TABLE [EnquiryAttachment] (
    [eaID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [eaDate] DATETIME NULL,
    [eaFileName] NVARCHAR(500) NULL DEFAULT '',
    [eaFileSize] FLOAT NULL DEFAULT 0,
    [eaRemarks] NVARCHAR(MAX) NULL DEFAULT '',
    [eaType_usrcID] BIGINT NULL DEFAULT 0,
    [enqID] BIGINT NULL DEFAULT 0
)
GO

CREATE TABLE [EnquiryFTP] (
    [efID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [efDate] DATETIME NULL,
    [efFileName] NVARCHAR(500) NULL DEFAULT '',
    [efFilesize] FLOAT NULL DEFAULT 0,
    [efRemarks] NVARCHAR(MAX) NULL DEFAULT '',
    [efType_usrcID] BIGINT NULL DEFAULT 0,
    [enqID] BIGINT NULL DEFAULT 0
)
GO

CREATE TABLE [EnquiryLink] (
    [elID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [elDate] DATETIME NULL,
    [elFileName] NVARCHAR(500) NULL DEFAULT '',
    [elFilePath] NVARCHAR(500) NULL DEFAULT '',
    [elRemarks] NVARCHAR(MAX) NULL DEFAULT '',
    [elType_usrcID] BIGINT NULL DEFAULT 0,
    [enqID] BIGINT NULL DEFAULT 0
)
GO

CREATE TABLE [EnquiryProduct] (
    [epID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [bndID] BIGINT NULL DEFAULT 0,
    [enqID] BIGINT NULL DEFAULT 0,
    [epAmount] DECIMAL(18,2) NULL DEFAULT 0,
    [epDescription] NVARCHAR(MAX) NULL DEFAULT '',
    [epModel] NVARCHAR(255) NULL DEFAULT '',
    [epQuantity] DECIMAL(18,2) NULL DEFAULT 0,
    [epRate] DECIMAL(18,2) NULL DEFAULT 0,
    [prodID] BIGINT NULL DEFAULT 0
)
GO

CREATE TABLE [EnquiryReassignHistory] (
    [erhID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [empID_From] BIGINT NULL DEFAULT 0,
    [empID_To] BIGINT NULL DEFAULT 0,
    [enqID] BIGINT NULL DEFAULT 0,
    [erhDate] DATETIME NULL,
    [erhReason] NVARCHAR(MAX) NULL DEFAULT '',
    [tID_From] BIGINT NULL DEFAULT 0,
    [tID_To] BIGINT NULL DEFAULT 0
)
GO

CREATE TABLE [EnquiryTentativeClosureHistory] (
    [ID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO

CREATE TABLE [Followup] (
    [fupID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [empID] BIGINT NULL DEFAULT 0,
    [enqID] BIGINT NULL DEFAULT 0,
    [fupDate] DATETIME NULL,
    [fupNextDate] DATETIME NULL,
    [fupNextRemarks] NVARCHAR(MAX) NULL DEFAULT '',
    [fupNextTime] NVARCHAR(20) NULL DEFAULT '',
    [fupRemarks] NVARCHAR(MAX) NULL DEFAULT '',
    [fupTime] NVARCHAR(20) NULL DEFAULT '',
    [fupType_usrcID] BIGINT NULL DEFAULT 0
)
GO

CREATE TABLE [LastNo] (
    [lnoID] BIGINT NOT NULL PRIMARY KEY,
    [lnoDescription] NVARCHAR(MAX) NULL DEFAULT '',
    [lnoLastNumber] BIGINT NULL DEFAULT 0,
    [lnoType_lstID] BIGINT NULL DEFAULT 0
)
GO

CREATE TABLE [LeadContact] (
    [lConID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [enqID] BIGINT NULL DEFAULT 0,
    [lConAddress] NVARCHAR(MAX) NULL DEFAULT '',
    [lConDesignation] NVARCHAR(255) NULL DEFAULT '',
    [lConEmailID] NVARCHAR(255) NULL DEFAULT '',
    [lConMobile] NVARCHAR(255) NULL DEFAULT '',
    [lConName] NVARCHAR(255) NULL DEFAULT '',
    [lConTelephone] NVARCHAR(255) NULL DEFAULT ''
)
GO

CREATE TABLE [Modules] (
    [ModID] BIGINT NOT NULL PRIMARY KEY,
    [modIsActive] BIT NULL DEFAULT 0,
    [modName] NVARCHAR(255) NULL DEFAULT ''
)
GO

CREATE TABLE [OrderProduct] (
    [opID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [bndID] BIGINT NULL DEFAULT 0,
    [enqID] BIGINT NULL DEFAULT 0,
    [opAmount] DECIMAL(18,2) NULL DEFAULT 0,
    [opDescription] NVARCHAR(MAX) NULL DEFAULT '',
    [opModel] NVARCHAR(255) NULL DEFAULT '',
    [opQuantity] DECIMAL(18,2) NULL DEFAULT 0,
    [opRate] DECIMAL(18,2) NULL DEFAULT 0,
    [prodID] BIGINT NULL DEFAULT 0
)
GO

CREATE TABLE [Product] (
    [prodID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [prodCode] NVARCHAR(255) NULL DEFAULT '',
    [prodDescription] NVARCHAR(MAX) NULL DEFAULT '',
    [prodHSNCode] NVARCHAR(255) NULL DEFAULT '',
    [ProdIsActive] BIT NULL DEFAULT 0,
    [prodName] NVARCHAR(255) NULL DEFAULT '',
    [prodNotes] NVARCHAR(MAX) NULL DEFAULT '',
    [prodPrice] DECIMAL(18,2) NULL DEFAULT 0,
    [prodType_usrcID] BIGINT NULL DEFAULT 0,
    [prodUnit] NVARCHAR(255) NULL DEFAULT ''
)
GO

CREATE TABLE [ProductAttachment] (
    [ID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO

CREATE TABLE [ProductLink] (
    [ID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO

CREATE TABLE [ProductOffer] (
    [ID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO

CREATE TABLE [Profile] (
    [profID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [profName] NVARCHAR(255) NULL DEFAULT ''
)
GO

CREATE TABLE [ProfileRights] (
    [prID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [modID] BIGINT NULL DEFAULT 0,
    [prCanAdd] BIT NULL DEFAULT 0,
    [prCanCancel] BIT NULL DEFAULT 0,
    [prCanDelete] BIT NULL DEFAULT 0,
    [prCanEdit] BIT NULL DEFAULT 0,
    [prCanExport] BIT NULL DEFAULT 0,
    [prCanPrint] BIT NULL DEFAULT 0,
    [prCanView] BIT NULL DEFAULT 0,
    [profID] BIGINT NULL DEFAULT 0
)
GO

CREATE TABLE [Promotion] (
    [ID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO

CREATE TABLE [PromotionProduct] (
    [ID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO

CREATE TABLE [QuotationDetails] (
    [qdID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [bndID] BIGINT NULL DEFAULT 0,
    [prodID] BIGINT NULL DEFAULT 0,
    [qdAmount] DECIMAL(18,2) NULL DEFAULT 0,
    [qdDescription] NVARCHAR(MAX) NULL DEFAULT '',
    [qdDiscountAmount] DECIMAL(18,2) NULL DEFAULT 0,
    [qdDiscountPercentage] DECIMAL(18,2) NULL DEFAULT 0,
    [qdModel] NVARCHAR(255) NULL DEFAULT '',
    [qdQty] DECIMAL(18,2) NULL DEFAULT 0,
    [qdRate] DECIMAL(18,2) NULL DEFAULT 0,
    [qdUnit] NVARCHAR(255) NULL DEFAULT '',
    [qhID] BIGINT NULL DEFAULT 0
)
GO

CREATE TABLE [QuotationHeader] (
    [qhID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [cusID] BIGINT NULL DEFAULT 0,
    [empID] BIGINT NULL DEFAULT 0,
    [enqID] BIGINT NULL DEFAULT 0,
    [qhAddress] NVARCHAR(MAX) NULL DEFAULT '',
    [qhContactPerson] NVARCHAR(255) NULL DEFAULT '',
    [qhDate] DATETIME NULL,
    [qhDescription] NVARCHAR(MAX) NULL DEFAULT '',
    [qhDescriptionThankyou] NVARCHAR(MAX) NULL DEFAULT '',
    [qhgrossamount] DECIMAL(18,2) NULL DEFAULT 0,
    [qhName] NVARCHAR(255) NULL DEFAULT '',
    [qhNetAmount] DECIMAL(18,2) NULL DEFAULT 0,
    [qhNo] BIGINT NULL DEFAULT 0,
    [qhRounding] DECIMAL(18,2) NULL DEFAULT 0,
    [qhtaxamount] DECIMAL(18,2) NULL DEFAULT 0,
    [qhTaxNo] NVARCHAR(255) NULL DEFAULT '',
    [qhType_usrcID] BIGINT NULL DEFAULT 0,
    [tcID] BIGINT NULL DEFAULT 0,
    [tID] BIGINT NULL DEFAULT 0
)
GO

CREATE TABLE [QuotationTax] (
    [qtaxID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [qhID] BIGINT NULL DEFAULT 0,
    [qtaxAmount] DECIMAL(18,2) NULL DEFAULT 0,
    [qtaxPercentage] DECIMAL(18,2) NULL DEFAULT 0,
    [qtaxTaxableAmount] DECIMAL(18,2) NULL DEFAULT 0,
    [qtaxTaxableItem] NVARCHAR(255) NULL DEFAULT '',
    [taxID] BIGINT NULL DEFAULT 0
)
GO

CREATE TABLE [QuotationTerms] (
    [qtID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [qhID] BIGINT NULL DEFAULT 0,
    [qtTerms] NVARCHAR(MAX) NULL DEFAULT ''
)
GO

CREATE TABLE [sysChild] (
    [syscID] BIGINT NOT NULL PRIMARY KEY,
    [syscIsActive] BIT NULL DEFAULT 0,
    [syscName] NVARCHAR(255) NULL DEFAULT '',
    [syspID] BIGINT NULL DEFAULT 0
)
GO

CREATE TABLE [SystemSettingsChild] (
    [sscID] BIGINT NOT NULL PRIMARY KEY,
    [sscNumber1] BIGINT NULL DEFAULT 0,
    [sscNumber2] BIGINT NULL DEFAULT 0,
    [sscNumber3] FLOAT NULL DEFAULT 0,
    [sscText1] NVARCHAR(MAX) NULL DEFAULT '',
    [sscText2] NVARCHAR(MAX) NULL DEFAULT '',
    [sscText3] NVARCHAR(MAX) NULL DEFAULT '',
    [sscText4] NVARCHAR(MAX) NULL DEFAULT '',
    [sscText5] NVARCHAR(MAX) NULL DEFAULT '',
    [sscYesNo1] BIT NULL DEFAULT 0,
    [sscYesNo2] BIT NULL DEFAULT 0,
    [sspID] BIGINT NULL DEFAULT 0
)
GO

CREATE TABLE [Tax] (
    [taxID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [TaxAddDeduct] BIT NULL DEFAULT 0,
    [TaxAmount] DECIMAL(18,2) NULL DEFAULT 0,
    [TaxIsActive] BIT NULL DEFAULT 0,
    [taxName] NVARCHAR(255) NULL DEFAULT '',
    [TaxPercentage] DECIMAL(18,2) NULL DEFAULT 0
)
GO

CREATE TABLE [Team] (
    [tID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [empID] BIGINT NULL DEFAULT 0,
    [tCreatedDate] DATETIME NULL,
    [tIsActive] BIT NULL DEFAULT 0,
    [tName] NVARCHAR(255) NULL DEFAULT '',
    [tRemarks] NVARCHAR(MAX) NULL DEFAULT '',
    [tReportAddress] NVARCHAR(MAX) NULL DEFAULT '',
    [tReportContact] NVARCHAR(255) NULL DEFAULT '',
    [tReportName] NVARCHAR(255) NULL DEFAULT '',
    [tReportTaxNo] NVARCHAR(255) NULL DEFAULT '',
    [tShowAllBrand] BIT NULL DEFAULT 0,
    [tShowAllProduct] BIT NULL DEFAULT 0,
    [tType_usrcID] BIGINT NULL DEFAULT 0
)
GO

CREATE TABLE [TeamBrands] (
    [tbID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [bndID] BIGINT NULL DEFAULT 0,
    [tID] BIGINT NULL DEFAULT 0
)
GO

CREATE TABLE [TeamEmployee] (
    [teID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [empID] BIGINT NULL DEFAULT 0,
    [tID] BIGINT NULL DEFAULT 0
)
GO

CREATE TABLE [TeamProducts] (
    [tpID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [prodID] BIGINT NULL DEFAULT 0,
    [tID] BIGINT NULL DEFAULT 0
)
GO

CREATE TABLE [Terms] (
    [tcID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [tcIsActive] BIT NULL DEFAULT 0,
    [tcName] NVARCHAR(255) NULL DEFAULT ''
)
GO

CREATE TABLE [TermsDetails] (
    [tdID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [tcID] BIGINT NULL DEFAULT 0,
    [tdTerm] NVARCHAR(MAX) NULL DEFAULT ''
)
GO

CREATE TABLE [usrChild] (
    [usrcID] BIGINT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [usrcIsActive] BIT NULL DEFAULT 0,
    [usrcName] NVARCHAR(255) NULL DEFAULT '',
    [usrpID] BIGINT NULL DEFAULT 0
)
GO

CREATE TABLE [usrParent] (
    [usrpID] BIGINT NOT NULL PRIMARY KEY,
    [usrpName] NVARCHAR(255) NULL DEFAULT ''
)
GO

INSERT INTO [usrParent] ([usrpID], [usrpName]) VALUES (1, 'Customer Type')
GO
INSERT INTO [usrParent] ([usrpID], [usrpName]) VALUES (2, 'Lead Source')
GO
INSERT INTO [usrParent] ([usrpID], [usrpName]) VALUES (3, 'FTP Type')
GO
INSERT INTO [usrParent] ([usrpID], [usrpName]) VALUES (4, 'Follow-up Type')
GO
INSERT INTO [usrParent] ([usrpID], [usrpName]) VALUES (5, 'Payment Mode')
GO
INSERT INTO [usrParent] ([usrpID], [usrpName]) VALUES (6, 'Lost Reason')
GO
INSERT INTO [usrParent] ([usrpID], [usrpName]) VALUES (7, 'Cancel Reason')
GO
INSERT INTO [usrParent] ([usrpID], [usrpName]) VALUES (8, 'Region')
GO
INSERT INTO [usrParent] ([usrpID], [usrpName]) VALUES (9, 'Contact Designation')
GO
INSERT INTO [usrParent] ([usrpID], [usrpName]) VALUES (10, 'Lead Type')
GO
INSERT INTO [usrParent] ([usrpID], [usrpName]) VALUES (11, 'Lead Priority')
GO
INSERT INTO [usrParent] ([usrpID], [usrpName]) VALUES (12, 'Lead Stage')
GO
INSERT INTO [usrParent] ([usrpID], [usrpName]) VALUES (13, 'Attachment Type')
GO
INSERT INTO [usrParent] ([usrpID], [usrpName]) VALUES (14, 'Link Type')
GO
INSERT INTO [usrParent] ([usrpID], [usrpName]) VALUES (15, 'Other')
GO
INSERT INTO [usrParent] ([usrpID], [usrpName]) VALUES (16, 'Employee Leaving Reason')
GO
INSERT INTO [usrParent] ([usrpID], [usrpName]) VALUES (17, 'Quotation Type')
GO
INSERT INTO [usrParent] ([usrpID], [usrpName]) VALUES (18, 'Product Type')
GO
INSERT INTO [usrParent] ([usrpID], [usrpName]) VALUES (19, 'Team Type')
GO
INSERT INTO [usrParent] ([usrpID], [usrpName]) VALUES (20, 'Employee Designation')
GO
INSERT INTO [sysChild] ([syscID], [syspID], [syscName], [syscIsActive]) VALUES (1, 1, 'Won', 1)
GO
INSERT INTO [sysChild] ([syscID], [syspID], [syscName], [syscIsActive]) VALUES (2, 1, 'Lost', 1)
GO
INSERT INTO [sysChild] ([syscID], [syspID], [syscName], [syscIsActive]) VALUES (3, 1, 'Cancel', 1)
GO
INSERT INTO [sysChild] ([syscID], [syspID], [syscName], [syscIsActive]) VALUES (9, 3, 'All Customers', 1)
GO
INSERT INTO [sysChild] ([syscID], [syspID], [syscName], [syscIsActive]) VALUES (10, 3, 'Own Customers', 1)
GO
INSERT INTO [SystemSettingsChild] ([sscID], [sspID], [sscText1], [sscText2], [sscText3], [sscText4], [sscText5], [sscNumber1], [sscNumber2], [sscNumber3], [sscYesNo1], [sscYesNo2]) VALUES (1, 1, '', '', '', '', '', 0, 0, 0, 1, 0)
GO
INSERT INTO [SystemSettingsChild] ([sscID], [sspID], [sscText1], [sscText2], [sscText3], [sscText4], [sscText5], [sscNumber1], [sscNumber2], [sscNumber3], [sscYesNo1], [sscYesNo2]) VALUES (2, 2, '', '', '', '', '', 0, 0, 0, 0, 0)
GO
INSERT INTO [SystemSettingsChild] ([sscID], [sspID], [sscText1], [sscText2], [sscText3], [sscText4], [sscText5], [sscNumber1], [sscNumber2], [sscNumber3], [sscYesNo1], [sscYesNo2]) VALUES (3, 3, '', '', '', '', '', 0, 0, 0, 0, 0)
GO
INSERT INTO [SystemSettingsChild] ([sscID], [sspID], [sscText1], [sscText2], [sscText3], [sscText4], [sscText5], [sscNumber1], [sscNumber2], [sscNumber3], [sscYesNo1], [sscYesNo2]) VALUES (4, 4, '', '', '', '', '', 0, 0, 0, 1, 0)
GO
INSERT INTO [SystemSettingsChild] ([sscID], [sspID], [sscText1], [sscText2], [sscText3], [sscText4], [sscText5], [sscNumber1], [sscNumber2], [sscNumber3], [sscYesNo1], [sscYesNo2]) VALUES (5, 5, '', '', '', '', '', 0, 0, 0, 0, 0)
GO
INSERT INTO [SystemSettingsChild] ([sscID], [sspID], [sscText1], [sscText2], [sscText3], [sscText4], [sscText5], [sscNumber1], [sscNumber2], [sscNumber3], [sscYesNo1], [sscYesNo2]) VALUES (6, 6, '', '', '', '', '', 0, 0, 0, 0, 0)
GO
INSERT INTO [SystemSettingsChild] ([sscID], [sspID], [sscText1], [sscText2], [sscText3], [sscText4], [sscText5], [sscNumber1], [sscNumber2], [sscNumber3], [sscYesNo1], [sscYesNo2]) VALUES (7, 7, '', '', '', '', '', 0, 0, 0, 0, 0)
GO
INSERT INTO [SystemSettingsChild] ([sscID], [sspID], [sscText1], [sscText2], [sscText3], [sscText4], [sscText5], [sscNumber1], [sscNumber2], [sscNumber3], [sscYesNo1], [sscYesNo2]) VALUES (8, 8, '', '', '', '', '', 0, 0, 0, 0, 0)
GO
INSERT INTO [SystemSettingsChild] ([sscID], [sspID], [sscText1], [sscText2], [sscText3], [sscText4], [sscText5], [sscNumber1], [sscNumber2], [sscNumber3], [sscYesNo1], [sscYesNo2]) VALUES (9, 9, '', '', '', '', '', 0, 0, 0, 0, 0)
GO
INSERT INTO [SystemSettingsChild] ([sscID], [sspID], [sscText1], [sscText2], [sscText3], [sscText4], [sscText5], [sscNumber1], [sscNumber2], [sscNumber3], [sscYesNo1], [sscYesNo2]) VALUES (10, 10, '', '', '', '', '', 1, 1, 0, 0, 0)
GO
INSERT INTO [SystemSettingsChild] ([sscID], [sspID], [sscText1], [sscText2], [sscText3], [sscText4], [sscText5], [sscNumber1], [sscNumber2], [sscNumber3], [sscYesNo1], [sscYesNo2]) VALUES (11, 11, '', '', '', '', '', 0, 0, 0, 0, 0)
GO
INSERT INTO [SystemSettingsChild] ([sscID], [sspID], [sscText1], [sscText2], [sscText3], [sscText4], [sscText5], [sscNumber1], [sscNumber2], [sscNumber3], [sscYesNo1], [sscYesNo2]) VALUES (12, 12, '', '', '', '', '', 0, 0, 0, 1, 0)
GO
INSERT INTO [SystemSettingsChild] ([sscID], [sspID], [sscText1], [sscText2], [sscText3], [sscText4], [sscText5], [sscNumber1], [sscNumber2], [sscNumber3], [sscYesNo1], [sscYesNo2]) VALUES (13, 13, '', '', '', '', '', 0, 0, 0, 0, 0)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (1, 'Parameter', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (2, 'Employee', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (3, 'Team', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (4, 'Product', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (5, 'Customer', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (6, 'Tax', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (7, 'Organization Lead', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (8, 'Module 08', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (9, 'Organization Assign', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (10, 'Organization Follow-up', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (11, 'Organization Closure', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (12, 'Module 12', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (13, 'Organization Re-open', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (14, 'Module 14', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (15, 'Quotation', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (16, 'Module 16', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (17, 'Team Lead', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (18, 'Module 18', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (19, 'Upload Customer', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (20, 'Organization Upload Lead', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (21, 'Module 21', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (22, 'Module 22', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (23, 'Module 23', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (24, 'Profile', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (25, 'Organization Reports', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (26, 'My Reports', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (27, 'My Lead', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (28, 'Module 28', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (29, 'Change Password', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (30, 'Module 30', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (31, 'Module 31', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (32, 'Module 32', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (33, 'Upload Parameter', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (34, 'Organization Lead History', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (35, 'Module 35', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (36, 'Module 36', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (37, 'Module 37', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (38, 'My Follow-up', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (39, 'My Closure', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (40, 'Module 40', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (41, 'My Lead History', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (42, 'My Dashboard', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (43, 'Module 43', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (44, 'Module 44', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (45, 'Module 45', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (46, 'Team Closure', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (47, 'Team Assign', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (48, 'Module 48', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (49, 'Team Re-open', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (50, 'Team Reports', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (51, 'Module 51', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (52, 'Team Lead History', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (53, 'Adhoc Lead History', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (54, 'Module 54', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (55, 'Module 55', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (56, 'Module 56', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (57, 'Module 57', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (58, 'My Upload Lead', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (59, 'My Monthly Report', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (60, 'Team Monthly Report', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (61, 'Organization Monthly Report', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (62, 'Team Dashboard', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (63, 'Force Logout', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (64, 'Sale Order Generate', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (65, 'Module 65', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (66, 'Organization Dashboard', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (67, 'Module 67', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (68, 'Module 68', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (69, 'Module 69', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (70, 'Module 70', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (71, 'Coordinator Lead', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (72, 'Coordinator Follow-up', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (73, 'Coordinator Closure', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (74, 'Coordinator Reports', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (75, 'Module 75', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (76, 'Team Follow-up', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (77, 'Adhoc Reports', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (78, 'Quotation Generate', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (79, 'Sale Order', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (80, 'Module 80', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (81, 'Team Upload Lead', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (82, 'Module 82', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (83, 'Module 83', 1)
GO
INSERT INTO [Modules] ([ModID], [modName], [modIsActive]) VALUES (84, 'My Re-open', 1)
GO
SET IDENTITY_INSERT [Profile] ON
GO
INSERT INTO [Profile] ([profID], [profName]) VALUES (1, 'Administrator')
GO
INSERT INTO [Profile] ([profID], [profName]) VALUES (13, 'Employee')
GO
INSERT INTO [Profile] ([profID], [profName]) VALUES (14, 'Team Leader')
GO
INSERT INTO [Profile] ([profID], [profName]) VALUES (15, 'Coordinator')
GO
INSERT INTO [Profile] ([profID], [profName]) VALUES (16, 'Manager')
GO
SET IDENTITY_INSERT [Profile] OFF
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 1, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 2, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 3, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 4, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 5, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 6, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 7, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 8, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 9, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 10, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 11, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 12, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 13, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 14, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 15, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 16, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 17, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 18, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 19, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 20, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 21, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 22, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 23, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 24, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 25, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 26, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 27, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 28, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 29, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 30, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 31, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 32, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 33, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 34, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 35, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 36, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 37, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 38, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 39, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 40, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 41, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 42, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 43, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 44, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 45, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 46, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 47, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 48, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 49, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 50, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 51, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 52, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 53, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 54, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 55, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 56, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 57, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 58, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 59, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 60, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 61, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 62, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 63, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 64, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 65, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 66, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 67, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 68, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 69, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 70, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 71, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 72, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 73, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 74, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 75, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 76, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 77, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 78, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 79, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 80, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 81, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 82, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 83, 1, 1, 1, 1, 1, 1, 1)
GO
INSERT INTO [ProfileRights] ([profID], [modID], [prCanView], [prCanAdd], [prCanEdit], [prCanDelete], [prCanPrint], [prCanCancel], [prCanExport]) VALUES (1, 84, 1, 1, 1, 1, 1, 1, 1)
GO
SET IDENTITY_INSERT [Employee] ON
GO
INSERT INTO [Employee] ([empID], [empName], [empLoginID], [empPassword], [profID], [empIsActive], [empAssignLeads], [empShowNoTeam], [empShowCustomer_syscID], [empEmailLead], [empSMSLead], [empMonthlyTarget], [empDesignation_usrcID], [empCoordinator_empID], [empDefaultTeam_tid], [empReason_usrcID], [UsrSessionID]) VALUES (1, 'Administrator', 'admin', 'admin', 1, 1, 1, 1, 9, 0, 0, 0, 0, 0, 0, 0, '')
GO
SET IDENTITY_INSERT [Employee] OFF
GO
INSERT INTO [LastNo] ([lnoID], [lnoType_lstID], [lnoDescription], [lnoLastNumber]) VALUES (1, 1, 'Quotation', 0)
GO
INSERT INTO [DataVersion] ([davID]) VALUES (1)
GO
INSERT INTO [DataVersion] ([davID]) VALUES (2)
GO
INSERT INTO [DataVersion] ([davID]) VALUES (3)
GO
INSERT INTO [DataVersion] ([davID]) VALUES (4)
GO
INSERT INTO [DataVersion] ([davID]) VALUES (5)
GO
INSERT INTO [DataVersion] ([davID]) VALUES (6)
GO
INSERT INTO [DataVersion] ([davID]) VALUES (7)
GO
INSERT INTO [DataVersion] ([davID]) VALUES (8)
GO
INSERT INTO [DataVersion] ([davID]) VALUES (9)
GO
INSERT INTO [DataVersion] ([davID]) VALUES (10)
GO
