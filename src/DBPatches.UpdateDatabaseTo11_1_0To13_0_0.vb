' Schema upgrade steps for the SQL Server database reached through the shared connection
' cnTpForms. Each Sub builds T-SQL in the module-level DBUpdatestring, wraps it in a new
' SqlCommand held in DBUpdateCommand, and runs it with ExecuteNonQuery, one statement after
' another. Most steps finish by replacing the contents of DatabaseVersion with their own version
' row, so that table records the last stamped step. Because every Sub uses On Error Resume Next, a
' failing statement is skipped and the next one still runs. DatabaseVersion has to exist, via
' CreateTableDatabaseVersion, before any version stamp can be written.
Option Explicit On

Imports System.Data.SqlClient
Partial Module DBPatches
    ''' <summary>
    ''' Creates the FootNote table and adds company registration and e-filing columns to
    ''' CompanyInfo. It writes no DatabaseVersion row.
    ''' </summary>
    Public Sub UpdateDatabaseTo11_1_0()
        ' If FootNote already exists, the CREATE error is skipped and the CompanyInfo change is
        ' still attempted.
        On Error Resume Next
        DBUpdatestring = "CREATE TABLE [dbo].[FootNote](	[ID] [bigint] IDENTITY(1,1) NOT NULL,	[ElementName] [nvarchar](max) NULL,	[TagName] [nvarchar](50) NULL,	[FootNote] [nvarchar](max) NULL, CONSTRAINT [PK_FootNote] PRIMARY KEY CLUSTERED (	[ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        ' A timeout of 0 makes ADO.NET wait without limit instead of the default 30 seconds, so a
        ' slow DDL statement on a large table is not cut off.
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' All five columns are added in one ALTER statement, which succeeds or fails as a whole.
        ' If any one of them already exists, none is added and the error is skipped.
        DBUpdatestring = "Alter TABLE [dbo].[CompanyInfo] Add [DateOfIncorporation] [nvarchar](20) NULL,[EfilingID] [nvarchar](50) NULL,[EfilingPassword] [nvarchar](50) NULL,[CompanyType] [nvarchar](50) NULL,[EmailID] [nvarchar](100) NULL"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

    End Sub
    ''' <summary>
    ''' Normalises ReportType, rebuilds the Import XBRL table from scratch, and stamps version
    ''' 11.2.0.
    ''' </summary>
    Public Sub UpdateDatabaseTo11_2_0()
        On Error Resume Next

        ' Only NULL rows change. Running the statement again updates nothing, because no NULL
        ' values remain.
        DBUpdatestring = "Update [OtherCurrentAssetsAbstract] Set ReportType= 0 Where ReportType IS NULL"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Dropping first discards every row in Import XBRL and lets the CREATE below run against a
        ' free name. If the table is missing, the DROP error is skipped and the CREATE still runs.
        DBUpdatestring = "DROP TABLE [dbo].[Import XBRL]"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' The table name contains a space, so it must stay bracketed here and in every later
        ' statement that names it.
        DBUpdatestring = "CREATE TABLE [dbo].[Import XBRL](" & _
                "[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                "[ElementName] [nvarchar](max) NULL," & _
                "[ElementValue] [nvarchar](max) NULL," & _
                "[ElementID] [nvarchar](50) NULL," & _
                "[ContextRef] [nvarchar](50) NULL," & _
                "[ElementDecimals] [nvarchar](10) NULL," & _
                "[UnitRef] [nvarchar](50) NULL," & _
                "[TableName] [nvarchar](max) NULL," & _
                "[DIN] [nvarchar](50) NULL," & _
           " CONSTRAINT [PK_Import XBRL] PRIMARY KEY CLUSTERED ([ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Both statements travel in one batch joined by vbCrLf. The DELETE clears every row and
        ' the INSERT leaves exactly one. The values map by position onto Version, Major, Minor and
        ' ProductName, the column order set in CreateTableDatabaseVersion. For example, '11.2.0'
        ' goes to Version, 11 to Major and 2 to Minor.
        DBUpdatestring = "Delete From [DatabaseVersion] "
        DBUpdatestring = DBUpdatestring & vbCrLf & "Insert Into [DatabaseVersion] Values ('11.2.0',11,2,'TaxPro XBRL')"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

    End Sub
    ''' <summary>
    ''' Adds the form-management and related-party tables, widens the subsidiary notes, links Import
    ''' XBRL rows, and stamps version 11.3.0.
    ''' </summary>
    Public Sub UpdateDatabaseTo11_3_0()
        On Error Resume Next

        DBUpdatestring = "CREATE TABLE [dbo].[ManageXBRLForms](" & _
                "[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                "[CompanyID] [bigint] NULL," & _
                "[FY] [nvarchar](10) NULL," & _
                "[FormName] [nvarchar](max) NULL," & _
                "[ComputerName] [nvarchar](max) NULL," & _
                "[FormDescription] [nvarchar](max) NULL," & _
           " CONSTRAINT [PK_ManageXBRLForms] PRIMARY KEY CLUSTERED (	[ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()


        DBUpdatestring = "CREATE TABLE [dbo].[NotesDetailsOfRelatedPartyTransaction](" & _
                "[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                "[CompanyID] [bigint] NULL," & _
                "	[FY] [nvarchar](10) NULL," & _
                "[YearDetail] [nvarchar](10) NULL," & _
                "[ReportType] [bit] NULL," & _
                "[DescriptionOfRelatedPartyTransaction] [nvarchar](max) NULL," & _
                "[AmountOfRelatedPartyTransaction] [float] NULL," & _
                "[RelatedID] [float] NULL," & _
           " CONSTRAINT [PK_DetailsOfRelatedPartyansactionTr] PRIMARY KEY CLUSTERED (	[ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()


        ' Both columns are added in one statement, so if either one already exists, neither is
        ' added.
        DBUpdatestring = "Alter TABLE [dbo].[NoteSubsidiaryInformation] Add [DetailsOfAggregateAmountNotIncludedByParentCompany] [nvarchar](max) NULL,	[DetailsOfAggregateAmountsDealtByParentCompany] [nvarchar](max) NULL"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' The hyphen in the table and constraint names requires the brackets.
        DBUpdatestring = "CREATE TABLE [dbo].[NotesSubsidiaryInformation-GuaranteeBySubsidiaryForLoansBorrowedByCompany](" & _
                "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                "	[CompanyID] [bigint] NULL," & _
                "	[FY] [nvarchar](50) NULL," & _
                "[ReportType] [bit] NULL," & _
                "[YearDetail] [nvarchar](50) NULL," & _
                "[NameOfGuaranteedParty] [nvarchar](max) NULL," & _
                "	[CINOfGuaranteedParty] [nvarchar](50) NULL," & _
                "	[AmountGuaranteedOnLoansBorrowedByCompany] [float] NULL," & _
                "[RelatedID] [bigint] NULL," & _
           " CONSTRAINT [PK_NotesSubsidiaryInformation-GuaranteeBySubsidiaryForLoansBorrowedByCompany] PRIMARY KEY CLUSTERED ([ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        DBUpdatestring = "CREATE TABLE [dbo].[NotesSubsidiaryInformation-GuaranteeGivenForLoansBorrowedBySubsidiary](" & _
                "[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                "[CompanyID] [bigint] NULL," & _
                "	[FY] [nvarchar](50) NULL," & _
                "[ReportType] [bit] NULL," & _
                "[YearDetail] [nvarchar](50) NULL," & _
                "	[NameOfGuaranteedParty] [nvarchar](max) NULL," & _
                "[CINOfGuaranteedParty] [nvarchar](50) NULL," & _
                "[AmountGuaranteedOnLoansBorrowedBySubsidiary] [float] NULL," & _
                "	[RelatedID] [bigint] NULL," & _
           " CONSTRAINT [PK_NotesSubsidiaryInformation-GuaranteeGivenForLoansBorrowedBySubsidiary] PRIMARY KEY CLUSTERED ([ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' This depends on the Import XBRL table that UpdateDatabaseTo11_2_0 recreates. If the
        ' table is absent, the ALTER fails and the error is skipped.
        DBUpdatestring = "Alter TABLE [dbo].[Import XBRL] Add [RelatedRow] [bigint] NULL"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()


        ' This replaces the single version row, as in the 11.2.0 step, so DatabaseVersion now
        ' reads 11.3.0, 11, 3.
        DBUpdatestring = "Delete From [DatabaseVersion] "
        DBUpdatestring = DBUpdatestring & vbCrLf & "Insert Into [DatabaseVersion] Values ('11.3.0',11,3,'TaxPro XBRL')"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

    End Sub
    ''' <summary>
    ''' Adds the login and permission tables and stamps version 11.4.0.
    ''' </summary>
    Public Sub UpdateDatabaseTo11_4_0()
        On Error Resume Next

        DBUpdatestring = "CREATE TABLE [dbo].[Login Details](	[ID] [bigint] IDENTITY(1,1) NOT NULL,	[CompanyID] [bigint] NULL,[UserID] [nvarchar](25) NULL,	[Password] [nvarchar](25) NULL,	[UserLevel] [nvarchar](25) NULL, CONSTRAINT [PK_LoginDetails] PRIMARY KEY CLUSTERED ([ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' This table has no primary key, and its ID column is a plain nullable bigint rather than
        ' an identity. Duplicate rows are therefore not rejected by the database.
        DBUpdatestring = "CREATE TABLE [dbo].[User Permissions](" & _
                "[CompanyID] [bigint] NULL," & _
                "[AccessLevel] [nvarchar](50) NULL," & _
                "	[UserID] [nvarchar](50) NULL," & _
                "	[Permission] [bit] NULL," & _
                "	[ID] [bigint] NULL" & _
                ") ON [PRIMARY]"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' After this batch, the only version row is '11.4.0' with Major 11 and Minor 4.
        DBUpdatestring = "Delete From [DatabaseVersion] "
        DBUpdatestring = DBUpdatestring & vbCrLf & "Insert Into [DatabaseVersion] Values ('11.4.0',11,4,'TaxPro XBRL')"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

    End Sub
    ''' <summary>
    ''' Adds "other adjustments" columns to the FY12 asset notes, renames several FY12 columns, adds
    ''' a member column, creates a borrowing summary table, and stamps version 12.2.0.
    ''' </summary>
    Public Sub UpdateDatabaseTo12_2_0()
        On Error Resume Next

        ' Table names containing spaces and hyphens must stay bracketed.
        DBUpdatestring = "Alter TABLE [dbo].[Notes - Tangible assets - DisclosureOfTangibleAssetsFY12] Add [GrossOtherAdjustmentsTangibleAssetsOthers] [nvarchar](max) NULL,[DeprOtherAdjustmentsTangibleAssetsOthers] [nvarchar](max) NULL"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()
        DBUpdatestring = "Alter TABLE [dbo].[Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12] Add [GrossOtherAdjustmentsIntangibleAssetsOthers] [nvarchar](max) NULL,[AmortOtherAdjustmentsIntangibleAssetsOthers] [nvarchar](max) NULL"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' With 'COLUMN', sp_RENAME takes the old name qualified as table.column and the new name
        ' unqualified. On a second run the old name no longer exists, so the call fails and the
        ' error is skipped.
        DBUpdatestring = "sp_RENAME 'NotesAmalgamationDiscloserFY12.NumberOfSharesIssued', 'NumberOfSharesIssuedUnderAmalgamation' , 'COLUMN'"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()
        ' The table part of the qualified name is bracketed because it contains a hyphen. Without
        ' the brackets, sp_RENAME could not resolve the object.
        DBUpdatestring = "sp_RENAME '[NotesSubclassificationFY12-DetailsInventoriesFY12].GoodInTransit', 'GoodsInTransit' , 'COLUMN'"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()
        DBUpdatestring = "sp_RENAME 'NotesDetailsCurrentInvestmentFY12.NatureOfOtherCurrentInvestments', 'NatureOfCurrentInvestments' , 'COLUMN'"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()
        DBUpdatestring = "sp_RENAME 'NotesDetailsNonCurrentInvestmentFY12.NatureOfOtherNoncurrentInvestments', 'NatureOfNoncurrentInvestments' , 'COLUMN'"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()
        ' The two renames on this table are separate calls. Either one can fail, and be skipped,
        ' without affecting the other.
        DBUpdatestring = "sp_RENAME '[Compliance - ReconciliationStatementDetailsofExpencesNotConsidered].NameOfIncomesNotConsideredInCostAccounts', 'NameOfExpensesNotConsideredInCostAccounts' , 'COLUMN'"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()
        DBUpdatestring = "sp_RENAME '[Compliance - ReconciliationStatementDetailsofExpencesNotConsidered].AmountOfIncomesNotConsideredInCostAccounts', 'AmountOfExpensesnotConsideredInCostAccounts' , 'COLUMN'"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        DBUpdatestring = "Alter TABLE [dbo].[NotesOfDefinedBenefitPlansFY12] Add [MemberName] [nvarchar](max) NULL"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' This table has an identity ID but no primary key constraint, and every value column is
        ' nvarchar(max).
        DBUpdatestring = "CREATE TABLE [dbo].[NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12Summary]([ID] [bigint] IDENTITY(1,1) NOT NULL,	[CompanyID] [bigint] NULL,	[FY] [nvarchar](10) NULL,	[YearDetail] [nvarchar](10) NULL,	[ReportType] [bit] NULL,	[ClassificationBasedOnTimePeriodAxis] [nvarchar](max) NULL,	[ClassificationOfBorrowingsAxis] [nvarchar](max) NULL,	[SubclassificationOfBorrowingsAxis] [nvarchar](max) NULL,	[Borrowings] [nvarchar](max) NULL,	[NatureOfSecurity] [nvarchar](max) NULL,	[DetailsOfPersonalSecurityGivenByPromotersOtherShareholdersOrOtherThirdPartiesThoughSuchSecurity] [nvarchar](max) NULL,	[AggregateAmountOfLoansGuaranteedByDirectors] [nvarchar](max) NULL,	[AggregateAmountOfLoansGuaranteedByOthers] [nvarchar](max) NULL,	[ParticularsOfAnyRedeemedBondsDebenturesWhichCompanyHasPowerToReissue] [nvarchar](max) NULL,	[TermsOfRepaymentOfLongTermLoansAndOtherLongTermLoans] [nvarchar](max) NULL,	[BeginningDateOfContinuingDefaultForBorrowings] [nvarchar](max) NULL,	[OutstandingAmountOfContinuingDefaultPrincipal] [nvarchar](max) NULL,	[OutstandingAmountOfContinuingDefaultInterest] [nvarchar](max) NULL) ON [PRIMARY]"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()


        ' The version row becomes '12.2.0', 12, 2.
        DBUpdatestring = "Delete From [DatabaseVersion] "
        DBUpdatestring = DBUpdatestring & vbCrLf & "Insert Into [DatabaseVersion] Values ('12.2.0',12,2,'TaxPro XBRL')"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

    End Sub
    ''' <summary>
    ''' Changes no schema and only replaces the version row with '13.0.0', 13, 0.
    ''' </summary>
    Public Sub UpdateDatabaseTo13_0_0()

        On Error Resume Next

        DBUpdatestring = "Delete From [DatabaseVersion] "
        DBUpdatestring = DBUpdatestring & vbCrLf & "Insert Into [DatabaseVersion] Values ('13.0.0',13,0,'TaxPro XBRL')"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

    End Sub
    ''' <summary>
    ''' Widens ElementTagging.ContextRefence and stamps version 12.3.0.
    ''' </summary>
    Public Sub UpdateDatabaseTo12_3_0()

        On Error Resume Next

        ' ALTER COLUMN restates nullability, and "null" keeps the column nullable. Moving to
        ' nvarchar(max) only widens the column, so existing values are kept.
        DBUpdatestring = "Alter Table ElementTagging Alter Column ContextRefence nvarchar(max) null"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' This sets the single version row to '12.3.0', 12, 3. Whichever stamping step runs last
        ' decides the stored version.
        DBUpdatestring = "Delete From [DatabaseVersion] "
        DBUpdatestring = DBUpdatestring & vbCrLf & "Insert Into [DatabaseVersion] Values ('12.3.0',12,3,'TaxPro XBRL')"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

    End Sub
    ''' <summary>
    ''' Creates the version table that the other steps write into. If the table already exists, the
    ''' CREATE error is skipped and nothing changes, so calling it again has no effect.
    ''' </summary>
    Public Sub CreateTableDatabaseVersion()

        On Error Resume Next

        ' Version is nvarchar(9), which holds strings such as '11.2.0' (six characters) and up to
        ' '99.99.999'.
        DBUpdatestring = "CREATE TABLE [dbo].[DatabaseVersion](" & _
                "[Version] [nvarchar](9) NULL," & _
                "[Major] [int] NULL," & _
                "[Minor] [int] NULL," & _
                "	[ProductName] [nvarchar](50) NULL" & _
                ") ON [PRIMARY]"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

    End Sub

End Module
