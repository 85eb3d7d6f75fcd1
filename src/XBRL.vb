''' <summary>
''' Brings a SQL Server database's schema and version stamp up to successive releases by sending
''' fixed T-SQL through the shared connection cnTpForms. Each UpdateDatabaseTo method builds one
''' statement at a time in the shared DBUpdatestring, wraps it in a new SqlCommand held in
''' DBUpdateCommand, and runs it. Each of those methods finishes by replacing the single row of
''' [DatabaseVersion]. Errors inside them are swallowed by On Error Resume Next, so a statement
''' whose object already exists is skipped and the next one still runs. The two RunTaxonomyScript
''' methods instead execute a whole .sql file found beside the executable and show any error in a
''' message box. Methods are not in version order here; UpdateDatabaseTo16_1_0 alters a table that
''' UpdateDatabaseTo15_2_0 creates, so callers must run them in ascending version order.
''' </summary>
Module XBRL
    ''' <summary>
    ''' Re-tags tangible-asset rows for one financial year and stamps version 15.3.0. Both UPDATEs
    ''' use the same filter. A row with FY '2014-2015', MemberName 'ComputerEquipmentsMember' and
    ''' ClassesOfTangibleAssetsAxis 'OfficeEquipmentMember' ends up with the axis
    ''' 'ComputerEquipmentsMember', matching its member name. A second run finds no row that still
    ''' pairs that member with 'OfficeEquipmentMember', so it changes nothing. Rows from other years
    ''' are never touched.
    ''' </summary>
    Public Sub UpdateDatabaseTo15_3_0()
        ' From here on any runtime error, such as a missing table or a lost connection, is
        ' discarded and execution moves to the next statement. The method therefore returns
        ' normally even when nothing was applied, and the caller gets no signal that a step
        ' failed.
        On Error Resume Next
        ' The literals in the WHERE clause must match stored values character for character. The
        ' first fragment ends with a space and the second begins with one, so the quote and
        ' 'Where' never run together when the two are concatenated.
        DBUpdatestring = "Update [Notes - Tangible assets - DisclosureOfTangibleAssetsFY12] Set ClassesOfTangibleAssetsAxis='ComputerEquipmentsMember' " & _
                         " Where FY='2014-2015' And MemberName='ComputerEquipmentsMember' And ClassesOfTangibleAssetsAxis='OfficeEquipmentMember'"
        ' A fresh SqlCommand is made for each statement on cnTpForms, which must already be open.
        ' ExecuteNonQuery on a closed connection throws, and under Resume Next that throw is
        ' skipped silently, leaving the table as it was.
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        ' A CommandTimeout of 0 removes the time limit. A long UPDATE or ALTER on a large table is
        ' never cut off after the default 30 seconds, but it can also block the calling thread for
        ' as long as the server takes.
        DBUpdateCommand.CommandTimeout = 0
        ' ExecuteNonQuery returns the number of affected rows, and that number is discarded here.
        ' A run that matches no rows therefore looks the same to the caller as one that updates
        ' many.
        DBUpdateCommand.ExecuteNonQuery()

        ' The additional-information table gets exactly the same filter and new value. Both tables
        ' then agree on the axis for a given year and member; editing one statement without the
        ' other would let them diverge.
        DBUpdatestring = "Update [Notes - Tangible assets - DisclosureOfAdditionalInformationTangibleAssets] Set ClassesOfTangibleAssetsAxis='ComputerEquipmentsMember' " & _
                         " Where FY='2014-2015' And MemberName='ComputerEquipmentsMember' And ClassesOfTangibleAssetsAxis='OfficeEquipmentMember'"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' The version table is emptied and refilled by one command. The two statements are joined
        ' by a line break into a single batch that SQL Server runs in order, with no explicit
        ' transaction around them. After both succeed the table holds one row: '15.3.0' with major
        ' 15 and minor 3. The third version component exists only in the text.
        DBUpdatestring = "Delete From [DatabaseVersion] "
        ' The INSERT has no column list, so it relies on [DatabaseVersion] having exactly four
        ' columns in the order text, major, minor, label. An extra or reordered column there would
        ' make every version stamp in this module fail, and the failure would be swallowed.
        DBUpdatestring = DBUpdatestring & vbCrLf & "Insert Into [DatabaseVersion] Values ('15.3.0',15,3,'TaxPro XBRL')"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Stamps version 16.0.0 without any schema change. A database reaches 16.0.0 just by running
    ''' this after the earlier steps, and it stores '16.0.0' with the numbers 16 and 0.
    ''' </summary>
    Public Sub UpdateDatabaseTo16_0_0()
        On Error Resume Next

        DBUpdatestring = "Delete From [DatabaseVersion] "
        DBUpdatestring = DBUpdatestring & vbCrLf & "Insert Into [DatabaseVersion] Values ('16.0.0',16,0,'TaxPro XBRL')"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Adds secretarial-audit, auditor-opinion, CSR and general-info structures, then stamps
    ''' 16.1.0. The first ALTER targets
    ''' [SecretarialAuditReport-SignatoriesOfSecretarialAuditReport], which UpdateDatabaseTo15_2_0
    ''' creates. If that table is absent, the ALTER fails, the error is discarded, and the version
    ''' still advances to 16.1.0 without the column.
    ''' </summary>
    Public Sub UpdateDatabaseTo16_1_0()
        On Error Resume Next

        ' The new column is nullable nvarchar(max). Existing signatory rows simply get NULL, and
        ' no default value has to be supplied.
        DBUpdatestring = "Alter Table [SecretarialAuditReport-SignatoriesOfSecretarialAuditReport] " &
                         "Add CertificateOfPracticeNumberOfSecretarialAuditor [nvarchar](max) null"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        DBUpdatestring = "Alter Table [SecretarialAuditReport-SignatoriesOfSecretarialAuditReport] " &
                         "Add CertificateOfPracticeNumberOfSecretarialAuditor [nvarchar](max) null"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' All eleven columns go in one ALTER TABLE statement, which SQL Server applies as a unit.
        ' If any one of these names already exists on [DetailsAuditorOpinionFY12], the whole
        ' statement fails and none of the eleven are added. UpdateDatabaseTo15_2_0 also adds
        ' columns to this table; every name here differs from those, so both sets can be present.
        DBUpdatestring = "Alter Table [DetailsAuditorOpinionFY12] " &
                         "Add DisclosureRelatingToTitleDeedsOfImmovableProperties [nvarchar](max) null," &
                         "DisclosureRelatingToTermsAndConditionsOfLoansGranted [nvarchar](max) null," &
                         "DisclosureInAuditorsReportRelatingToComplianceWithSection185And186OfCompaniesAct2013 [nvarchar](max) null," &
                         "DisclosureInAuditorsReportRelatingToPublicOfferAndTermLoansUsedForPurposeForWhichThoseWereRaised [nvarchar](max) null," &
                         "DisclosureInAuditorsReportRelatingToFraudByTheCompanyOrOnTheCompanyByItsOfficersOrItsEmployeesReportedDuringPeriod [nvarchar](max) null," &
                         "DisclosureInAuditorsReportRelatingToManagerialRemuneration [nvarchar](max) null," &
                         "DisclosureInAuditorsReportRelatingToNidhiCompany [nvarchar](max) null," &
                         "DisclosureInAuditorsReportRelatingToTransactionsWithRelatedParties [nvarchar](max) null," &
                         "DisclosureInAuditorsReportRelatingToPreferentialAllotmentOrPrivatePlacementOfSharesOrConvertibleDebentures [nvarchar](max) null," &
                         "DisclosureInAuditorsReportRelatingToNonCashTransactionsWithDirectorsOrPersonsConnectedWithHim [nvarchar](max) null," &
                         "DisclosureInAuditorsReportRelatingToRegistrationUnderSection45IAOfReserveBankOfIndiaAct1934 [nvarchar](max) null"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Creates a per-year detail table. Each row carries CompanyID, FY, a YearDetail of up to
        ' 10 characters, a MemberName and three text value columns. The hyphen in the table name
        ' means every query must keep it in brackets. If the table already exists, the CREATE
        ' fails and is skipped, so later changes to its columns must be written as ALTERs.
        DBUpdatestring = "CREATE TABLE [dbo].[NotesCorporateSocialResponsibility-NetProfitsForLastThreeFinancialYears](" &
                         "[ID] [bigint] IDENTITY(1,1) NOT NULL," &
                         "[CompanyID] [bigint] NULL," &
                         "[FY] [nvarchar](10) NULL," &
                         "[YearDetail] [nvarchar](10) NULL," &
                         "[ReportType] [bit] NULL," &
                         "[MemberName] [nvarchar](max) NULL," &
                         "[DescriptionOfFinancialYear] [nvarchar](max) NULL," &
                         "[ProfitBeforeTaxOfFinancialYear] [nvarchar](max) NULL," &
                         "[NetProfitComputedUnderSection198AndAdjustedAsPerRule21FOfCompaniesCSRPolicyRules2014] [nvarchar](max) NULL," &
                         "CONSTRAINT [PK_NotesCorporateSocialResponsibility-NetProfitsForLastThreeFinancialYears] PRIMARY KEY CLUSTERED " &
                         "(" &
                         "[ID] ASC" &
                         ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" &
                         ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' CompanyOtherGeneralInfo keeps one row per ElementName, with previous-year and
        ' current-year values and footnotes side by side. Everything is stored as text, so callers
        ' convert numbers themselves. FY is nchar(10), a fixed-width type: '2014-2015' (9
        ' characters) is stored padded to '2014-2015 ' and comes back to .NET with that trailing
        ' space. SQL equality comparisons ignore the padding.
        DBUpdatestring = "CREATE TABLE [dbo].[CompanyOtherGeneralInfo](" &
                          "[ID] [bigint] IDENTITY(1,1) NOT NULL," &
                          "[CompanyID] [bigint] NULL," &
                          "[FY] [nchar](10) NULL," &
                          "[ElementName] [nvarchar](max) NULL," &
                          "[PYAmount] [nvarchar](max) NULL," &
                          "[CYAmount] [nvarchar](max) NULL," &
                          "[ReportType] [bit] NULL," &
                          "[FootNotesCY] [nvarchar](max) NULL," &
                         "[FootNotesPY] [nvarchar](max) NULL," &
                        "CONSTRAINT [PK_CompanyOtherGeneralInfo] PRIMARY KEY CLUSTERED" &
                        "(" &
                        "[ID] ASC" &
                        ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" &
                        ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' '16.1.0' is stored with the numeric parts 16 and 1. Comparing those numbers orders
        ' versions correctly even where the text form would not: as text, '9.0.0' sorts above
        ' '10.0.0', while 9 against 10 does not.
        DBUpdatestring = "Delete From [DatabaseVersion] "
        DBUpdatestring = DBUpdatestring & vbCrLf & "Insert Into [DatabaseVersion] Values ('16.1.0',16,1,'TaxPro XBRL')"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Largest schema step. It adds columns to existing company, notes and auditor tables, and
    ''' creates new detail tables for associates, joint ventures, subsidiaries, CSR, secretarial
    ''' audit and director's-report disclosures. It then stamps 15.2.0. Every statement is
    ''' independent, so one that fails, for example because its table already exists, does not stop
    ''' the ones after it.
    ''' </summary>
    Public Sub UpdateDatabaseTo15_2_0()
        On Error Resume Next


        ' Both columns are added in one statement to CompanyInfo. RegistrationDate is capped at 10
        ' characters, so any longer value written later is rejected by SQL Server with a
        ' truncation error rather than being stored.
        DBUpdatestring = "Alter Table CompanyInfo Add RegistrationDate nvarchar(10) null,CategorySubCategory nvarchar(max) null"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' [Company Document Info] contains spaces. It must stay bracketed here and in every query
        ' that reads the three new columns.
        DBUpdatestring = "Alter Table [Company Document Info] Add DisclosureWebLink nvarchar(max) null,NameOfRegistrar nvarchar(max) null,AddressOfRegistrar nvarchar(max) null"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' The CREATE is assembled by appending fragments to DBUpdatestring. Concatenation adds no
        ' separator, so each fragment must end with a comma or start with whitespace. For example,
        ' 'NULL,' followed by a tab and '[CompanyID]' gives NULL, then a tab, then [CompanyID].
        ' The tab characters inside the literals are ordinary whitespace to SQL Server.
        DBUpdatestring = "CREATE TABLE [dbo].[Signatory CFO]("

        ' Every table this method creates declares ID as bigint IDENTITY(1,1) NOT NULL. New rows
        ' get 1, 2, 3 and so on, and an INSERT must leave ID out unless IDENTITY_INSERT is
        ' switched on for that table.
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](50) NULL,"
        ' Unlike most columns in these scripts, the CFO name and PAN are length-limited, to 100
        ' and 20 characters. Longer input is refused by the server instead of being stored.
        DBUpdatestring = DBUpdatestring & "	[NameOfCFO] [nvarchar](100) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PAN] [nvarchar](20) NULL,"
        ' DateOfSigning is text of at most 10 characters rather than a date type. SQL Server
        ' neither validates it nor sorts it by date; ORDER BY on it compares characters.
        DBUpdatestring = DBUpdatestring & "	[DateOfSigning] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FootNotesCY] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[FootNotesPY] [nvarchar](max) NULL,"
        ' The key is named PK_SignatoryCFO although the table is [Signatory CFO]. Constraint names
        ' share the dbo schema's namespace with tables and other constraints, so any existing
        ' object with this name makes the CREATE fail.
        DBUpdatestring = DBUpdatestring & " CONSTRAINT [PK_SignatoryCFO] PRIMARY KEY CLUSTERED "
        DBUpdatestring = DBUpdatestring & "("
        DBUpdatestring = DBUpdatestring & "	[ID] ASC"
        ' These index options are SQL Server's defaults, written out. With IGNORE_DUP_KEY OFF,
        ' inserting a duplicate ID fails the whole statement instead of dropping the row with a
        ' warning.
        DBUpdatestring = DBUpdatestring & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        DBUpdatestring = DBUpdatestring & ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' The table name must match the existing table exactly, including its spelling
        ' 'ResurveAndSurplus' and its spaces and hyphen. Any difference makes the ALTER target a
        ' table that does not exist, and the swallowed error leaves both columns missing.
        DBUpdatestring = "Alter Table [Notes ResurveAndSurplus - ChangesInReserveFY12] " &
                         "Add SecuritiesPremiumAdjustedPurchaseOwnSharesOtherSecuritiesUnderSection68 nvarchar(max) null," &
                         "OtherAppropriations nvarchar(max) null"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' The same column is added to the borrowing detail table and to its Summary counterpart,
        ' so the two stay aligned for this field. Each ALTER is separate, so one can succeed while
        ' the other fails.
        DBUpdatestring = "Alter Table [NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12] " & _
                         "Add TermsOfRepaymentOfTermLoansAndOtherLoans nvarchar(max) null"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        DBUpdatestring = "Alter Table [NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12Summary] " & _
                         "Add TermsOfRepaymentOfTermLoansAndOtherLoans nvarchar(max) null"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Shareholding-pattern rows carry ParentMember and MemberName, then a Number column and a
        ' Percentage column for each holder category. They end with overall NumberOfShares and
        ' PercentageOfShares. All of these are nvarchar(max), so totals and percentage checks
        ' happen in the code that writes them, not in SQL constraints.
        DBUpdatestring = "CREATE TABLE [dbo].[AddInfoBS-DetailsOfShareholdingPatternOfPromotersAndPublic]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](50) NULL,"
        ' YearDetail here is nvarchar(50), wider than the nvarchar(10) used by most of the detail
        ' tables created later in this method.
        DBUpdatestring = DBUpdatestring & "	[YearDetail] [nvarchar](50) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[ParentMember] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[MemberName] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfSharesHeldByIndian] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfSharesHeldByIndian] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfSharesHeldByNonResidentIndian] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfSharesHeldByNonResidentIndian] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfSharesHeldByForeignNationalOtherThanNonResidentIndian] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfSharesHeldByForeignNationalOtherThanNonResidentIndian] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfSharesHeldByCentralGovernment] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfSharesHeldByCentralGovernment] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfSharesHeldByStateGovernment] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfSharesHeldByStateGovernment] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfSharesHeldByGovernmentCompanies] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfSharesHeldByGovernmentCompanies] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfSharesHeldByInsuranceCompanies] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfSharesHeldByInsuranceCompanies] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfSharesHeldByBanks] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfSharesHeldByBanks] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfSharesHeldByFinancialInstitutions] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfSharesHeldByFinancialInstitutions] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfSharesHeldByForeignInstitutionalInvestors] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfSharesHeldByForeignInstitutionalInvestors] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfSharesHeldByMutualFunds] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfSharesHeldByMutualFunds] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfSharesHeldByVentureCapital] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfSharesHeldByVentureCapital] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfSharesHeldByBodyCorporate] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfSharesHeldByBodyCorporate] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfSharesHeldByOthers] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfSharesHeldByOthers] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfShares] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfShares] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & " CONSTRAINT [PK_AddInfoBS-DetailsOfShareholdingPatternOfPromotersAndPublic] PRIMARY KEY CLUSTERED "
        DBUpdatestring = DBUpdatestring & "("
        DBUpdatestring = DBUpdatestring & "	[ID] ASC"
        DBUpdatestring = DBUpdatestring & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        DBUpdatestring = DBUpdatestring & ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Adds one nullable text column to the same tangible-assets table whose axis values
        ' UpdateDatabaseTo15_3_0 rewrites.
        DBUpdatestring = "Alter Table [Notes - Tangible assets - DisclosureOfAdditionalInformationTangibleAssets] " & _
                         "Add DescriptionOfWhetherIndependentValuerWasUsedForValuationOfTangibleAssets nvarchar(max) null"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' The name keeps its capital 'OF' in DetailsOFRevenue. That spelling matters only if the
        ' database collation is case-sensitive; brackets are needed because of the spaces and
        ' hyphens.
        DBUpdatestring = "Alter Table [Notes - Segments - DetailsOFRevenueFromCustomersBasedOnCustomerLocationFY12] " & _
                         "Add DescriptionOfRevenueFromExternalCustomersBasedOnCustomerLocation nvarchar(max) null"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        DBUpdatestring = "Alter Table [Notes - Segments - DetailsOfOnAssetsBasedOnLocationOfAssetsFY12] " & _
                "Add DescriptionOfSegmentAssetsBasedOnLocationOfAssets nvarchar(max) null"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Six columns in three amount/percentage pairs, added as one statement. For instance,
        ' ContributionMade and ContributionMadePercentage are added together, or, if any name in
        ' the list already exists, none of the six are added.
        DBUpdatestring = "Alter Table [NotesDetailsOfRelatedPartyTransactionFY12] " &
                         "Add ContributionToTrustControlledByCompanyInRelationToCSRExpenditure nvarchar(max) null," &
                         "ContributionToTrustControlledByCompanyInRelationToCSRExpenditurePercentage nvarchar(max) null," &
                         "OtherRelatedPartyTransactionsContributionMade nvarchar(max) null," &
                         "OtherRelatedPartyTransactionsContributionMadePercentage nvarchar(max) null," &
                         "OtherRelatedPartyTransactionsContributionReceived nvarchar(max) null," &
                         "OtherRelatedPartyTransactionsContributionReceivedPercentage nvarchar(max) null"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()


        ' Ten nullable text columns are added to the FY12 associates disclosure table. Each
        ' fragment ends with a line continuation and a trailing comma, so the column definitions
        ' join into one comma-separated list.
        DBUpdatestring = "Alter Table [NotesInvestmentInAssociatesDisclosureFY12] " & _
                         "Add LatestAuditedBalanceSheetDate nvarchar(max) null," & _
                         "WhetherAssociateHasBeenConsideredInConsolidation nvarchar(max) null," & _
                         "ReasonWhyAssociateIsNotConsolidated nvarchar(max) null," & _
                         "AmountOfInvestmentInAssociate nvarchar(max) null," & _
                         "NumberOfSharesHeldOfAssociate nvarchar(max) null," & _
                         "DescriptionHowThereIsSignificantInfluenceInAssociate nvarchar(max) null," & _
                         "NetWorthAttributableToShareholdingAsPerLatestAuditedBalanceSheetAssociate nvarchar(max) null," & _
                         "ProfitLossForYearAssociate nvarchar(max) null," & _
                         "ProfitLossForYearAssociateConsideredInConsolidation nvarchar(max) null," & _
                         "ProfitLossForYearAssociateNotConsideredInConsolidation nvarchar(max) null"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Associates yet to commence operations, one row per associate per CompanyID, FY and
        ' YearDetail. Each row holds name, country, CIN, PAN, foreign identification number and
        ' issuing authority. The Liquidated2015 table below, and the joint-venture and subsidiary
        ' Commence/Liquidated tables later in this method, repeat these six descriptive fields
        ' under their own names.
        DBUpdatestring = "CREATE TABLE [dbo].[NotesInvestmentInAssociatesCommence2015]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](50) NULL,"
        DBUpdatestring = DBUpdatestring & "	[YearDetail] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[NameOfAssociateWhichIsYetToCommenceOperations] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[CountryOfIncorporationOrResidenceOfAssociateWhichIsYetToCommenceOperations] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[CINOfAssociateWhichIsYetToCommenceOperations] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PANOfAssociateWhichIsYetToCommenceOperations] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[IdentificationNumberOfForeignAssociateWhichIsYetToCommenceOperationsInCountryOfIncorporationOrResidence] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NatureOfIssuingAuthorityInCountryOfIncorporationOrResidenceAssociateWhichIsYetToCommenceOperations] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & " CONSTRAINT [PK_NotesInvestmentInAssociatesCommence2015] PRIMARY KEY CLUSTERED "
        DBUpdatestring = DBUpdatestring & "("
        DBUpdatestring = DBUpdatestring & "	[ID] ASC"
        DBUpdatestring = DBUpdatestring & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        DBUpdatestring = DBUpdatestring & ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Counterpart of the associates Commence2015 table for associates liquidated or sold
        ' during the year. Its columns come in the same order (ID, CompanyID, FY, YearDetail,
        ' ReportType, then the six descriptive fields), so a positional INSERT lines up with
        ' either table.
        DBUpdatestring = "CREATE TABLE [dbo].[NotesInvestmentInAssociatesLiquidated2015]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](50) NULL,"
        DBUpdatestring = DBUpdatestring & "	[YearDetail] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[NameOfAssociateLiquidatedOrSoldDuringYear] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[CountryOfIncorporationOrResidenceOfAssociateLiquidatedOrSoldDuringYear] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[CINOfAssociateLiquidatedOrSoldDuringYear] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PANOfAssociateLiquidatedOrSoldDuringYear] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[IdentificationNumberOfForeignAssociateLiquidatedOrSoldDuringYearInCountryOfIncorporationOrResidence] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NatureOfIssuingAuthorityInCountryOfIncorporationOrResidenceForeignAssociateLiquidatedOrSoldDuringYear] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & " CONSTRAINT [PK_NotesInvestmentInAssociatesLiquidated2015] PRIMARY KEY CLUSTERED "
        DBUpdatestring = DBUpdatestring & "("
        DBUpdatestring = DBUpdatestring & "	[ID] ASC"
        DBUpdatestring = DBUpdatestring & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        DBUpdatestring = DBUpdatestring & ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' These two flags go to [NotesInvestmentInAssociatesDisclosure], which is a different
        ' table from the FY12 one altered above. The flag names match the two associate detail
        ' tables just created.
        DBUpdatestring = "Alter Table [NotesInvestmentInAssociatesDisclosure] " & _
                         "Add WhetherCompanyHasAssociatesWhichAreYetToCommenceOperations nvarchar(max) null," & _
                         "WhetherCompanyHasAssociatesLiquidatedOrSoldDuringYear nvarchar(max) null"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()


        ' Nine joint-venture columns are added to the FY12 table in one statement. The tabs at the
        ' start of some fragments are whitespace only.
        DBUpdatestring = "Alter Table [NotesFinancialReportingofInterestsinJointVenturesDiscloserFY12] Add " & _
                         "[NumberOfSharesHeldOfJointVenture] [nvarchar](max) NULL," & _
                         "	[AmountOfInvestmentInJointVenture] [nvarchar](max) NULL," & _
                         "	[LatestAuditedBalanceSheetDate] [nvarchar](max) NULL," & _
                         "	[WhetherJointVentureHasBeenConsideredInConsolidation] [nvarchar](max) NULL," & _
                         "	[ReasonWhyJointVentureIsNotConsolidated] [nvarchar](max) NULL," & _
                         "	[NetWorthAttributableToShareholdingAsPerLatestAuditedBalanceSheetJointVenture] [nvarchar](max) NULL," & _
                         "	[ProfitLossForYearJointVenture] [nvarchar](max) NULL," & _
                         "	[ProfitLossForYearJointVentureConsideredInConsolidation] [nvarchar](max) NULL," & _
                         "	[ProfitLossForYearJointVentureNotConsideredInConsolidation] [nvarchar](max) NULL"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' In the joint-venture Commence table, ReportType comes before YearDetail, the reverse of
        ' the associate tables. An INSERT without a column list written for the associate layout
        ' would therefore put values in the wrong columns here.
        DBUpdatestring = "CREATE TABLE [dbo].[NotesFinancialReportingofInterestsinJointVenturesCommence2015]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](50) NULL,"
        ' The fragment ends with 'NULL, ' and the next one has no leading tab. Together they give
        ' 'NULL, [YearDetail]', which parses the same as the other lines.
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL, "
        DBUpdatestring = DBUpdatestring & "[YearDetail] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NameOfJointVentureWhichIsYetToCommenceOperations] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[CountryOfIncorporationOrResidenceOfJointVentureWhichIsYetToCommenceOperations] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[CINOfJointVentureWhichIsYetToCommenceOperations] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PANOfJointVentureWhichIsYetToCommenceOperations] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[IdentificationNumberOfForeignJointVentureWhichIsYetToCommenceOperationsInCountryOfIncorporationOrResidence] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NatureOfIssuingAuthorityInCountryOfIncorporationOrResidenceJointVentureWhichIsYetToCommenceOperations] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & " CONSTRAINT [PK_NotesFinancialReportingofInterestsinJointVenturesCommence2015] PRIMARY KEY CLUSTERED "
        DBUpdatestring = DBUpdatestring & "("
        DBUpdatestring = DBUpdatestring & "	[ID] ASC"
        DBUpdatestring = DBUpdatestring & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        DBUpdatestring = DBUpdatestring & ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()


        ' Uses the same column order as the joint-venture Commence table, ReportType then
        ' YearDetail. The two tables differ only in the names of the descriptive columns.
        DBUpdatestring = "CREATE TABLE [dbo].[NotesFinancialReportingofInterestsinJointVenturesLiquidated2015]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](50) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL, "
        DBUpdatestring = DBUpdatestring & "[YearDetail] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NameOfJointVentureLiquidatedOrSoldDuringYear] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[CountryOfIncorporationOrResidenceOfJointVentureLiquidatedOrSoldDuringYear] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[CINOfJointVentureLiquidatedOrSoldDuringYear] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PANOfJointVentureLiquidatedOrSoldDuringYear] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[IdentificationNumberOfForeignJointVentureLiquidatedOrSoldDuringYearInCountryOfIncorporationOrResidence] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NatureOfIssuingAuthorityInCountryOfIncorporationOrResidenceForeignJointVentureLiquidatedOrSoldDuringYear] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & " CONSTRAINT [PK_NotesFinancialReportingofInterestsinJointVenturesLiquidated2015] PRIMARY KEY CLUSTERED "
        DBUpdatestring = DBUpdatestring & "("
        DBUpdatestring = DBUpdatestring & "	[ID] ASC"
        DBUpdatestring = DBUpdatestring & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        DBUpdatestring = DBUpdatestring & ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()


        ' Consolidated-entity rows hold name, type, net-assets amount and share, and
        ' profit-or-loss amount and share. YearDetail is the last column here, not placed right
        ' after the key columns as in the other detail tables.
        DBUpdatestring = "CREATE TABLE [dbo].[NotesConsolidatedFinancialStatementsAddInfo]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](50) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[NameOfEntityConsolidated] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[TypeOfEntityConsolidated] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[AmountOfNetAssetsOfEntityConsolidated] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NetAssetsOfEntityAsPercentageOfConsolidatedNetAssets] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[AmountOfShareInProfitOrLossOfEntityConsolidated] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ShareInProfitOrLossOfEntityAsPercentageOfConsolidatedProfitOrLoss] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[YearDetail] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & " CONSTRAINT [PK_NotesConsolidatedFinancialStatementsAddInfo] PRIMARY KEY CLUSTERED "
        DBUpdatestring = DBUpdatestring & "("
        DBUpdatestring = DBUpdatestring & "	[ID] ASC"
        DBUpdatestring = DBUpdatestring & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        DBUpdatestring = DBUpdatestring & ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Subsidiary disclosure rows use FY nvarchar(10), narrower than the nvarchar(50) FY of the
        ' subsidiary Commence/Liquidated tables. A FY such as '2014-2015' (9 characters) fits
        ' both, but anything over 10 characters is rejected here.
        DBUpdatestring = "CREATE TABLE [dbo].[NotesSubsidiaryInformationDiscloser2015]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[YearDetail] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NameOfSubsidiary] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[CountryOfIncorporationOrResidenceOfSubsidiary] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[CINOfSubsidiaryCompany] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PANOfSubsidiaryCompany] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[IdentificationNumberOfForeignSubsidiaryInCountryOfIncorporationOrResidence] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NatureOfIssuingAuthorityInCountryOfIncorporationOrResidenceSubsidiaryCompany] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[SectionUnderWhichCompanyBecameSubsidiary] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[WhetherSubsidiaryHasFiledBalanceSheet] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[SRNOfFilingOfBalanceSheetBySubsidiary] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReasonIfNoFilingHasBeenMadeBySubsidiary] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[WhetherFinancialYearOfSubsidiaryDifferentFromFinancialYearOfHoldingCompany] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[StartDateOfAccountingPeriodOfSubsidiary] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[EndDateOfAccountingPeriodOfSubsidiary] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfShareholdingInSubsidiary] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportingCurrencyOfSubsidiary] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ExchangeRateAsApplicableForSubsidiary] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ShareCapitalOfSubsidiary] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReservesAndSurplusOfSubsidiary] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[TotalAssetsOfSubsidiary] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[TotalLiabilitiesOfSubsidiary] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[InvestmentOfSubsidiary] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[TurnoverOfSubsidiary] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ProfitBeforeTaxOfSubsidiary] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ProvisionForTaxOfSubsidiary] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ProfitAfterTaxOfSubsidiary] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ProposedDividendOfSubsidiary] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	CONSTRAINT [PK_NotesSubsidiaryInformationDiscloser2015] PRIMARY KEY CLUSTERED "
        DBUpdatestring = DBUpdatestring & "("
        DBUpdatestring = DBUpdatestring & "	[ID] ASC"
        DBUpdatestring = DBUpdatestring & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        DBUpdatestring = DBUpdatestring & ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()


        ' NotesSubsidiaryInformationOthers has no spaces or hyphens, so it can go without
        ' brackets. The leading space on the second fragment only separates it from the comma
        ' before it.
        DBUpdatestring = "Alter Table NotesSubsidiaryInformationOthers " &
                        "Add WhetherCompanyHasSubsidiaryCompaniesWhichAreYetToCommenceOperations nvarchar(max) null," &
                        " WhetherCompanyHasSubsidiaryCompaniesLiquidatedOrSoldDuringYear nvarchar(max) null," &
                        "DetailsIfExemptionIsGrantedForStatementUnderSection129 nvarchar(max) null"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' The subsidiary Commence table orders ReportType before YearDetail. That follows the
        ' joint-venture tables, not the associate tables.
        DBUpdatestring = "CREATE TABLE [dbo].[NotesSubsidiaryInformationCommence2015]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](50) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[YearDetail] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NameOfSubsidiaryWhichIsYetToCommenceOperations] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[CountryOfIncorporationOrResidenceOfSubsidiaryWhichIsYetToCommenceOperations] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[CINOfSubsidiaryCompanyWhichIsYetToCommenceOperations] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PANOfSubsidiaryCompanyWhichIsYetToCommenceOperations] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[IdentificationNumberOfForeignSubsidiaryWhichIsYetToCommenceOperationsInCountryOfIncorporationOrResidence] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NatureOfIssuingAuthorityInCountryOfIncorporationOrResidenceForeignSubsidiaryWhichIsYetToCommenceOperations] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & " CONSTRAINT [PK_NotesSubsidiaryInformationCommence2015] PRIMARY KEY CLUSTERED "
        DBUpdatestring = DBUpdatestring & "("
        DBUpdatestring = DBUpdatestring & "	[ID] ASC"
        DBUpdatestring = DBUpdatestring & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        DBUpdatestring = DBUpdatestring & ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' The Liquidated counterpart has the same key columns in the same order as the subsidiary
        ' Commence table, so code that fills one can be reused for the other once the descriptive
        ' column names are swapped.
        DBUpdatestring = "CREATE TABLE [dbo].[NotesSubsidiaryInformationLiquidated2015]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](50) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[YearDetail] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NameOfSubsidiaryLiquidatedOrSoldDuringYear] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[CountryOfIncorporationOrResidenceOfSubsidiaryLiquidatedOrSoldDuringYear] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[CINOfSubsidiaryCompanyLiquidatedOrSoldDuringYear] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PANOfSubsidiaryCompanyLiquidatedOrSoldDuringYear] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[IdentificationNumberOfForeignSubsidiaryLiquidatedOrSoldDuringYearInCountryOfIncorporationOrResidence] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NatureOfIssuingAuthorityInCountryOfIncorporationOrResidenceForeignSubsidiaryLiquidatedOrSoldDuringYear] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & " CONSTRAINT [PK_NotesSubsidiaryInformationLiquidated2015] PRIMARY KEY CLUSTERED "
        DBUpdatestring = DBUpdatestring & "("
        DBUpdatestring = DBUpdatestring & "	[ID] ASC"
        DBUpdatestring = DBUpdatestring & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        DBUpdatestring = DBUpdatestring & ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()


        ' DescriptionOfTradedGoods is added as nullable text to the FY12 purchases-and-sales
        ' table; existing rows read NULL.
        DBUpdatestring = "Alter Table [NotesAdditionalInformationDetailsOfPurchasesAndSalesOfTradingCompaniesFY12] " & _
                         "Add DescriptionOfTradedGoods nvarchar(max) null"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Per-director table holding identity, designation, qualification, shares and each
        ' remuneration component, plus the total and the ceiling. Its primary key is named
        ' PK_DetailOfDirector2015, not after the table, so a search by a table-derived key name
        ' will not find it.
        DBUpdatestring = "CREATE TABLE [dbo].[NotesDirectorsRemunerationAndOtherInformation-DetailsOfDirector2015]("
        ' NOT FOR REPLICATION means inserts made by a replication agent keep the IDs they supply
        ' without moving the seed. Ordinary inserts still receive 1, 2, 3 and so on.
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](50) NULL,"
        DBUpdatestring = DBUpdatestring & "	[YearDetail] [nvarchar](50) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[NameOfKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[DirectorIdentificationNumberOfKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PermanentAccountNumberOfKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[DateOfBirthOfKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[DesignationOfKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[QualificationOfKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[SharesHeldByKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[SalaryKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PerquisitesKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ProfitsInLieuOfSalaryKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[GrossSalaryToKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[SittingFeesKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[StockOptionKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[SweatEquityKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[CommissionAsPercentageOfProfitKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[OtherCommissionKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[OtherCompensationKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[KeyManagerialPersonnelOrDirectorRemuneration] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[CeilingAsPerActKeyManagerialPersonnelOrDirectorRemuneration] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & " CONSTRAINT [PK_DetailOfDirector2015] PRIMARY KEY CLUSTERED "
        DBUpdatestring = DBUpdatestring & "("
        DBUpdatestring = DBUpdatestring & "	[ID] ASC"
        DBUpdatestring = DBUpdatestring & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        DBUpdatestring = DBUpdatestring & ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' The explanatory text column goes to the parent
        ' NotesDirectorsRemunerationAndOtherInformation table, not to the per-director table
        ' created just above.
        DBUpdatestring = "Alter Table NotesDirectorsRemunerationAndOtherInformation Add " & _
                         "DisclosureOfKeyManagerialPersonnelsAndDirectorsAndRemunerationToKeyManagerialPersonnelsAndDirectorsExplanatoryTextBlock nvarchar(max) null"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' This CSR table uses the element layout: ElementName with PYAmount, CYAmount and
        ' footnotes. It declares no primary key or unique constraint, so the schema allows several
        ' rows with the same CompanyID, FY and ElementName. Any one-row-per-element rule has to be
        ' kept by the code that writes the table.
        DBUpdatestring = "CREATE TABLE [dbo].[NotesCorporateSocialResponsibility]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ElementName] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PYAmount] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[CYAmount] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FootNotesCY] [nvarchar](max) NULL,"
        ' The statement closes straight after the last column with ') ON [PRIMARY]' and has no
        ' CONSTRAINT clause. The table is therefore created as a heap, with no clustered index.
        DBUpdatestring = DBUpdatestring & "	[FootNotesPY] [nvarchar](max) NULL) ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' CSR spending rows describe one project or activity each: sector, local-or-other flag,
        ' state, district, budget, direct and overhead spend, amount spent, cumulative spend,
        ' administrative overheads and mode. Like the table above, it has no key constraint, so ID
        ' values come only from IDENTITY(1,1).
        DBUpdatestring = "CREATE TABLE [dbo].[NotesCorporateSocialResponsibility-ClassificationOfCSRSpendingTable]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[YearDetail] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[CSRProjectOrActivityIdentified] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[SectorInWhichProjectIsCovered] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[WhetherProjectsOrProgramsUndertakenInLocalAreaOrOther] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NameOfStateOrUnionTerritoryWhereProjectsOrProgramsWasUndertaken] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NameOfDistrictWhereProjectsOrProgramsWasUndertaken] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[BudgetAmountOutlayProjectOrProgramWise] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[DirectExpenditureOnProjectsOrPrograms] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[OverheadsOnProjectsOrPrograms] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[AmountSpentOnProjectsOrPrograms] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "    [CumulativeExpenditureUptoReportingPeriod] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "    [ExpenditureOnAdministrativeOverheads] [nvarchar](max) NULL,"
        ' The closing parenthesis and ON [PRIMARY] are appended to the last column fragment. The
        ' space and tab before the parenthesis are ignored by the parser.
        DBUpdatestring = DBUpdatestring & "    [ModeOfAmountSpent] [nvarchar](max) NULL 	) ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Eight more auditor-opinion columns on the same table that UpdateDatabaseTo16_1_0
        ' extends. The name has no spaces, so brackets are not needed.
        DBUpdatestring = "Alter Table DetailsAuditorOpinionFY12 Add " &
                         "DisclosureAboutLoansGrantedToPartiesCoveredUnderSection189OfCompaniesAct nvarchar(max) null," &
                         "DisclosureRegardingReceiptOfLoansGranted nvarchar(max) null," &
                         "DisclosureRegardingTermsOfRecoveryOfLoansGranted nvarchar(max) null," &
                         "DisclosureInAuditorsReportRelatingToDepositsAccepted nvarchar(max) null," &
                         "DisclosureInAuditorsReportRelatingToStatutoryDuesTextBlock nvarchar(max) null," &
                         "DisclosureRelatingToRegularityInPaymentOfUndisputedStatutoryDuesTextBlock nvarchar(max) null," &
                         "DisclosureRelatingToDisputedStatutoryDuesTextBlock nvarchar(max) null," &
                         "DisclosureRelatingToAmountRequiredToBeTransferredToInvestorEducationAndProtectionFund nvarchar(max) null"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' SRNOfFormADT1 is added on its own statement, so it succeeds or fails independently of
        ' the auditor-opinion columns above.
        DBUpdatestring = "Alter Table DetailsAuditorFY12 Add " &
                         "SRNOfFormADT1 nvarchar(max) null"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' SecretarialAuditReport repeats the element layout of NotesCorporateSocialResponsibility:
        ' the same nine columns and no key constraint.
        DBUpdatestring = "CREATE TABLE [dbo].[SecretarialAuditReport]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ElementName] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PYAmount] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[CYAmount] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FootNotesCY] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[FootNotesPY] [nvarchar](max) NULL) ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Signatories of the secretarial audit report, one row per signatory per YearDetail, with
        ' no primary key. UpdateDatabaseTo16_1_0 later adds a certificate-of-practice column by
        ' this exact name, so the two must stay in step.
        DBUpdatestring = "CREATE TABLE [dbo].[SecretarialAuditReport-SignatoriesOfSecretarialAuditReport]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[YearDetail] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[CategoryOfSecretarialAuditor] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NameOfSecretarialAuditFirm] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NameOfSecretarialAuditorSigningReport] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[FirmsRegistrationNumberOfSecretarialAuditFirm] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[MembershipNumberOfSecretarialAuditor] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[AddressOfSecretarialAuditors] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PermanentAccountNumberOfSecretarialAuditorOrSecretarialAuditorsFirm] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[DateOfSigningSecretarialAuditReport] [nvarchar](max) NULL) ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Related-party contracts not at arm's length. Besides party, relationship, nature,
        ' duration, board-approval dates and advances, each row keeps the dates of special
        ' resolutions. The material-contracts table below has no such column.
        DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-DetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](50) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[YearDetail] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NameOfRelatedParty] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[DescriptionOfNatureOfRelatedPartyRelationship] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[DescriptionOfNatureOfContractsArrangementsTransactionsWithRelatedParty] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[DurationOfContractsArrangementsTransactionsWithRelatedParty] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[DatesOfApprovalOfContractsArrangementsTransactionsWithRelatedPartyByBoard] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[AmountPaidAsAdvancesIfAnyForContractsArrangementsTransactionsWithRelatedParty] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[DatesOnWhichSpecialResolutionPassedInGeneralMeetingForContractsArrangements] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & " CONSTRAINT [PK_DetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis] PRIMARY KEY CLUSTERED "
        DBUpdatestring = DBUpdatestring & "("
        DBUpdatestring = DBUpdatestring & "	[ID] ASC"
        DBUpdatestring = DBUpdatestring & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        DBUpdatestring = DBUpdatestring & ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Material contracts at arm's length have the same shape as the table above, minus the
        ' special-resolution column. Four of the column names include 'Material', so code mapping
        ' both tables cannot reuse those four names.
        DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-DetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](50) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[YearDetail] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NameOfRelatedParty] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[DescriptionOfNatureOfRelatedPartyRelationship] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[DescriptionOfNatureOfMaterialContractsArrangementsTransactionsWithRelatedParty] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[DurationOfMaterialContractsArrangementsTransactionsWithRelatedParty] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[DatesOfApprovalOfMaterialContractsArrangementsTransactionsWithRelatedPartyByBoard] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[AmountPaidAsAdvancesIfAnyForMaterialContractsArrangementsTransactionsWithRelatedParty] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	CONSTRAINT [PK_DetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis] PRIMARY KEY CLUSTERED "
        DBUpdatestring = DBUpdatestring & "("
        DBUpdatestring = DBUpdatestring & "	[ID] ASC"
        DBUpdatestring = DBUpdatestring & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        DBUpdatestring = DBUpdatestring & ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Principal business activities, one row per MemberName: product or service name,
        ' description, NIC code and percentage of turnover, all stored as text.
        DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-DetailsOfPrincipalBusinessActivities]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](50) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[YearDetail] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[MemberName] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NameOfMainProductOrService] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[DescriptionOfMainProductOrService] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NICCodeOfProductOrService] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageToTotalTurnoverOfCompany] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	CONSTRAINT [PK_DetailsOfPrincipalBusinessActivities] PRIMARY KEY CLUSTERED "
        DBUpdatestring = DBUpdatestring & "("
        DBUpdatestring = DBUpdatestring & "	[ID] ASC"
        DBUpdatestring = DBUpdatestring & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        DBUpdatestring = DBUpdatestring & ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Holding, subsidiary and associate companies, one row each: name, address, country, CIN,
        ' GLN, type, percentage of shares held and applicable section.
        DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-ParticularsOfHoldingSubsidiaryAndAssociateCompanies]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](50) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[YearDetail] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NameOfCompany] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[AddressOfCompany] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[CountryOfIncorporationOfCompany] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[CINOfCompany] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[GLNOfCompany] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[TypeOfCompany] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfSharesHeld] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ApplicableSection] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & " CONSTRAINT [PK_ParticularsOfHoldingSubsidiaryAndAssociateCompanies] PRIMARY KEY CLUSTERED "
        DBUpdatestring = DBUpdatestring & "("
        DBUpdatestring = DBUpdatestring & "	[ID] ASC"
        DBUpdatestring = DBUpdatestring & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        DBUpdatestring = DBUpdatestring & ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Column names such as [NumberOfSharesHeld-Opening] contain hyphens, so every query must
        ' bracket them; unbracketed, SQL Server reads the hyphen as subtraction. Demat, physical
        ' and total counts and the percentage are kept for both opening and closing, plus a
        ' percentage change.
        DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-DetailsOfShareholdingPattern]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](50) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[YearDetail] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[MemberName] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfDematSharesHeld-Opening] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfPhysicalSharesHeld-Opening] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfSharesHeld-Opening] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfTotalSharesHeld-Opening] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfDematSharesHeld-Closing] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfPhysicalSharesHeld-Closing] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfSharesHeld-Closing] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfTotalSharesHeld-Closing] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfChangeInSharesHeldDuringYear] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & " CONSTRAINT [PK_DetailsOfShareholdingPattern] PRIMARY KEY CLUSTERED "
        DBUpdatestring = DBUpdatestring & "("
        DBUpdatestring = DBUpdatestring & "	[ID] ASC"
        DBUpdatestring = DBUpdatestring & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        DBUpdatestring = DBUpdatestring & ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Promoter holdings keep opening and closing counts, percentages and pledged percentages.
        ' Rows are identified by ShareholdersName rather than MemberName.
        DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-DetailsOfShareholdingOfPromoters]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](50) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[YearDetail] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ShareholdersName] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfSharesHeld-Opening] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfTotalSharesHeld-Opening] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfSharesPledgedEncumberedToTotalShares-Opening] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfSharesHeld-Closing] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfTotalSharesHeld-Closing] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfSharesPledgedEncumberedToTotalShares-Closing] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfChangeInSharesHeldDuringYear] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & " CONSTRAINT [PK_DetailsOfShareholdingOfPromoters] PRIMARY KEY CLUSTERED "
        DBUpdatestring = DBUpdatestring & "("
        DBUpdatestring = DBUpdatestring & "	[ID] ASC"
        DBUpdatestring = DBUpdatestring & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        DBUpdatestring = DBUpdatestring & ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Change in promoter holdings adds increase/decrease figures between the opening and
        ' closing values, and a free-text block describing the change.
        DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-DetailsOfChangeInPromotersShareholding]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](50) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[YearDetail] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[MemberName] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NameOfPromoter] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfSharesHeld-Opening] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfTotalSharesHeld-Opening] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[IncreaseDecreaseInShareholdingDuringYear] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageIncreaseDecreaseInShareholdingDuringYear] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfSharesHeld-Closing] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfTotalSharesHeld-Closing] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[DetailsOfIncreaseDecreaseInPromotersShareholdingDuringYearTextBlock] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	CONSTRAINT [PK_DetailsOfChangeInPromotersShareholding] PRIMARY KEY CLUSTERED "
        DBUpdatestring = DBUpdatestring & "("
        DBUpdatestring = DBUpdatestring & "	[ID] ASC"
        DBUpdatestring = DBUpdatestring & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        DBUpdatestring = DBUpdatestring & ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Top-ten shareholder rows carry two member columns, MemberName1 and MemberName2,
        ' alongside the shareholder name. Otherwise the layout follows the promoter-change table.
        DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-DetailsOfShareholdingPatternOfTop10Shareholders]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](50) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[YearDetail] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[MemberName1] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[MemberName2] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NameOfShareholder] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfSharesHeld-Opening] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfTotalSharesHeld-Opening] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[IncreaseDecreaseInShareholdingDuringYear] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageIncreaseDecreaseInShareholdingDuringYear] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfSharesHeld-Closing] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfTotalSharesHeld-Closing] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[DetailsOfIncreaseDecreaseInTop10ShareholdersDuringYearTextBlock] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	CONSTRAINT [PK_DetailsOfShareholdingPatternOfTop10Shareholders] PRIMARY KEY CLUSTERED "
        DBUpdatestring = DBUpdatestring & "("
        DBUpdatestring = DBUpdatestring & "	[ID] ASC"
        DBUpdatestring = DBUpdatestring & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        DBUpdatestring = DBUpdatestring & ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Directors and key managerial personnel use the same opening/change/closing layout. The
        ' extra tabs and spaces before some fragments are whitespace only.
        DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-DetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](50) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[YearDetail] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[MemberName] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "		[NameOfDirectorsAndKeyManagerialPersonnel] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfSharesHeld-Opening] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageOfTotalSharesHeld-Opening] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[IncreaseDecreaseInShareholdingDuringYear] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageIncreaseDecreaseInShareholdingDuringYear] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NumberOfSharesHeld-Closing] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	    [PercentageOfTotalSharesHeld-Closing] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[DetailsOfIncreaseDecreaseInDirectorsAndKeyManagerialPersonnelShareholdingDuringYearTextBlock] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	CONSTRAINT [PK_DetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel] PRIMARY KEY CLUSTERED "
        DBUpdatestring = DBUpdatestring & "("
        DBUpdatestring = DBUpdatestring & "	[ID] ASC"
        DBUpdatestring = DBUpdatestring & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        DBUpdatestring = DBUpdatestring & ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Indebtedness rows store principal, interest due but not paid, interest accrued but not
        ' due, and their total, at both opening and closing, with addition, reduction and net
        ' change in between. No constraint ties these columns together; any arithmetic between
        ' them is left to the code that fills them.
        DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-DetailsOfIndebtednessOfCompany]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](50) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[YearDetail] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[MemberName] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PrincipalAmount-Opening] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[InterestDueButNotPaid-Opening] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[InterestAccruedButNotDue-Opening] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[Indebtedness-Opening] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[AdditionInIndebtedness] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReductionInIndebtedness] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ChangesInIndebtedness] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PrincipalAmount-Closing] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[InterestDueButNotPaid-Closing] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[InterestAccruedButNotDue-Closing] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[Indebtedness-Closing] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & " CONSTRAINT [PK_DetailsOfIndebtednessOfCompany] PRIMARY KEY CLUSTERED "
        DBUpdatestring = DBUpdatestring & "("
        DBUpdatestring = DBUpdatestring & "	[ID] ASC"
        DBUpdatestring = DBUpdatestring & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        DBUpdatestring = DBUpdatestring & ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Penalty and compounding rows identify the offender by name, type, CIN, PAN or foreign
        ' ID, and issuing authority. They then record offence type, section, description, penalty
        ' details, authority and appeal.
        DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-DetailsOfPenaltyPunishmentCompoundingOfOffence]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](50) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[YearDetail] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NameOfOffender] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[TypeOfOffender] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[CINOfOffender] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PANOfOffender] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[IdentificationNumberOfOffenderOutsideIndia] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NatureOfIssuingAuthorityInCountryOfIncorporationOrResidenceOfOffender] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[TypeOfOffence] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[SectionOfCompaniesAct] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[BriefDescriptionOfOffence] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[DetailsOfPenaltyPunishmentCompoundingFeesImposed] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[Authority] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[AppealMade] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & " CONSTRAINT [PK_DetailsOfPenaltyPunishmentCompoundingOfOffence] PRIMARY KEY CLUSTERED "
        DBUpdatestring = DBUpdatestring & "("
        DBUpdatestring = DBUpdatestring & "	[ID] ASC"
        DBUpdatestring = DBUpdatestring & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        DBUpdatestring = DBUpdatestring & ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Two-column remark table: the auditors' remark and the directors' comment on it, one row
        ' per YearDetail.
        DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-DetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](50) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[YearDetail] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[AuditorsQualificationsReservationsAdverseRemarksInAuditorsReport] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[DirectorsCommentOnAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	CONSTRAINT [PK_DetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport] PRIMARY KEY CLUSTERED "
        DBUpdatestring = DBUpdatestring & "("
        DBUpdatestring = DBUpdatestring & "	[ID] ASC"
        DBUpdatestring = DBUpdatestring & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        DBUpdatestring = DBUpdatestring & ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' This table name is 122 characters long, within SQL Server's 128-character identifier
        ' limit. Lengthening it, or the 99-character primary key name, beyond 128 would make the
        ' CREATE fail.
        DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-DetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](50) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[YearDetail] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[DirectorsCommentOnCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	CONSTRAINT [PK_DetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport] PRIMARY KEY CLUSTERED "
        DBUpdatestring = DBUpdatestring & "("
        DBUpdatestring = DBUpdatestring & "	[ID] ASC"
        DBUpdatestring = DBUpdatestring & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        DBUpdatestring = DBUpdatestring & ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Managerial remuneration rows hold the person's name, the ratio to median employee
        ' remuneration and the percentage increase. CONSTRAINT follows the comma directly, which
        ' SQL accepts without a space.
        DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-DetailsOfManagerialPersonnelsRemuneration]("
        DBUpdatestring = DBUpdatestring & "	[ID] [bigint] IDENTITY(1,1) NOT NULL,"
        DBUpdatestring = DBUpdatestring & "	[CompanyID] [bigint] NULL,"
        DBUpdatestring = DBUpdatestring & "	[FY] [nvarchar](50) NULL,"
        DBUpdatestring = DBUpdatestring & "	[ReportType] [bit] NULL,"
        DBUpdatestring = DBUpdatestring & "	[YearDetail] [nvarchar](10) NULL,"
        DBUpdatestring = DBUpdatestring & "	[NameOfManagerialPersonnel] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[RatioOfRemunerationOfDirectorToMedianOfRemunerationOfEmployeesForFinancialYear] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "	[PercentageIncreaseInManagerialPersonnelsRemunerationInFinancialYear] [nvarchar](max) NULL,"
        DBUpdatestring = DBUpdatestring & "CONSTRAINT [PK_DetailsOfManagerialPersonnelsRemuneration] PRIMARY KEY CLUSTERED "
        DBUpdatestring = DBUpdatestring & "("
        DBUpdatestring = DBUpdatestring & "	[ID] ASC"
        DBUpdatestring = DBUpdatestring & ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]"
        DBUpdatestring = DBUpdatestring & ") ON [PRIMARY]"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' ExercisePrice is added to the stock-option disclosure table. That table name has spaces
        ' around its hyphen and so needs brackets.
        DBUpdatestring = "Alter Table [DisclosuresDirectorReport - DisclosuresRelatingToEmployeeStockOptionSchemeFY12] " &
                         "Add ExercisePrice nvarchar(max) null"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Stamps 15.2.0 once every structural step of this method has run, storing the numeric
        ' parts 15 and 2 alongside the text.
        DBUpdatestring = "Delete From [DatabaseVersion] "
        DBUpdatestring = DBUpdatestring & vbCrLf & "Insert Into [DatabaseVersion] Values ('15.2.0',15,2,'TaxPro XBRL')"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Runs the whole of Taxonomy2015.sql from the program's startup folder as a single command. If
    ''' the file is absent, nothing happens and no message appears. The text is sent as one batch,
    ''' so it cannot contain GO separators; those are client-tool syntax, not T-SQL, and SQL Server
    ''' would report a syntax error.
    ''' </summary>
    Public Sub RunTaxonomyScript()
        ' Unlike the UpdateDatabaseTo methods, an error here jumps to L1, shows its description
        ' and then leaves. The user sees the failure, but the caller receives nothing that signals
        ' it.
        On Error GoTo L1
        ' The existence check and the later open build the same path from Application.StartupPath,
        ' which is the folder of the running executable, not the current directory.
        If System.IO.File.Exists(Application.StartupPath & "\Taxonomy2015.sql") Then
            Dim t As System.IO.FileInfo
            Dim sFilePath As String
            Dim UpdateString As String

            sFilePath = Application.StartupPath & "\Taxonomy2015.sql"
            t = New System.IO.FileInfo(sFilePath)
            ' FileInfo.OpenText reads the file as UTF-8. The whole content is loaded into memory
            ' and the reader is closed before the command runs, so the file is not held open
            ' during a long execution.
            Dim Reader As System.IO.StreamReader = t.OpenText
            UpdateString = Reader.ReadToEnd
            Reader.Close()
            ' The script runs on the same connection and with the same unlimited timeout as the
            ' schema steps, so a large taxonomy load runs until SQL Server finishes it.
            DBUpdateCommand = New Data.SqlClient.SqlCommand(UpdateString, cnTpForms)
            DBUpdateCommand.CommandTimeout = 0
            DBUpdateCommand.ExecuteNonQuery()
            ' The command reference is cleared only on success; on the error path control jumps to
            ' L1 before reaching this line.
            DBUpdateCommand = Nothing
        End If
L0:
        Exit Sub
L1:
        ' Err.Description holds the text of whatever failed: a file read problem or the message
        ' SQL Server returned for the batch.
        MsgBox(Err.Description)
        ' Resume L0 clears the error state and exits through L0, so the error is not raised to the
        ' caller.
        Resume L0
    End Sub

    ''' <summary>
    ''' Same procedure for Taxonomy2016.sql. The two methods differ only in file name, so they run
    ''' independently and either file may be missing.
    ''' </summary>
    Public Sub RunTaxonomyScript2016()
        On Error GoTo L1
        If System.IO.File.Exists(Application.StartupPath & "\Taxonomy2016.sql") Then
            Dim t As System.IO.FileInfo
            Dim sFilePath As String
            Dim UpdateString As String

            sFilePath = Application.StartupPath & "\Taxonomy2016.sql"
            t = New System.IO.FileInfo(sFilePath)
            Dim Reader As System.IO.StreamReader = t.OpenText
            UpdateString = Reader.ReadToEnd
            Reader.Close()
            DBUpdateCommand = New Data.SqlClient.SqlCommand(UpdateString, cnTpForms)
            DBUpdateCommand.CommandTimeout = 0
            DBUpdateCommand.ExecuteNonQuery()
            DBUpdateCommand = Nothing
        End If
L0:
        Exit Sub
L1:
        MsgBox(Err.Description)
        Resume L0
    End Sub

    ''' <summary>
    ''' Version-only step writing '17.0.0' with 17 and 0. Like 16.0.0 it changes no tables, and On
    ''' Error Resume Next hides a failed stamp.
    ''' </summary>
    Public Sub UpdateDatabaseTo17_0_0()
        On Error Resume Next
        DBUpdatestring = "Delete From [DatabaseVersion] "
        DBUpdatestring = DBUpdatestring & vbCrLf & "Insert Into [DatabaseVersion] Values ('17.0.0',17,0,'TaxPro XBRL')"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Version-only step writing '18.0.0' with parts 18 and 0, using the same Delete-then-Insert
    ''' batch as every other stamp.
    ''' </summary>
    Public Sub UpdateDatabaseTo18_0_0()
        On Error Resume Next
        DBUpdatestring = "Delete From [DatabaseVersion] "
        DBUpdatestring = DBUpdatestring & vbCrLf & "Insert Into [DatabaseVersion] Values ('18.0.0',18,0,'TaxPro XBRL')"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Version-only step writing '19.0.0'. The text and the two numbers must agree, since nothing
    ''' in the statement checks them against each other.
    ''' </summary>
    Public Sub UpdateDatabaseTo19_0_0()
        On Error Resume Next
        DBUpdatestring = "Delete From [DatabaseVersion] "
        DBUpdatestring = DBUpdatestring & vbCrLf & "Insert Into [DatabaseVersion] Values ('19.0.0',19,0,'TaxPro XBRL')"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Version-only step writing '20.0.0' with 20 and 0. It is the highest version stamped by this
    ''' module.
    ''' </summary>
    Public Sub UpdateDatabaseTo20_0_0()
        On Error Resume Next
        DBUpdatestring = "Delete From [DatabaseVersion] "
        DBUpdatestring = DBUpdatestring & vbCrLf & "Insert Into [DatabaseVersion] Values ('20.0.0',20,0,'TaxPro XBRL')"
        DBUpdateCommand = New Data.SqlClient.SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()
    End Sub
End Module
