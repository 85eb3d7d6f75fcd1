' Adds the cost audit report tables to the SQL Server database reached through cnTpForms, then
' records the new schema version in the DatabaseVersion table. The single Sub builds each CREATE
' TABLE statement as a string in DBUpdatestring, wraps it in a fresh SqlCommand stored in
' DBUpdateCommand, and runs it before moving on to the next table. Both variables are shared with
' the rest of the module rather than declared in the Sub, so they keep the last statement and
' command after it returns. Errors never stop the sequence, and the version row is written last,
' after every table statement has run or failed.
Imports System.Data.SqlClient

Partial Module CostAudit

#Region "Database Update"
    ''' <summary>
    ''' Runs one schema step in a fixed order: product and service cost tables first, then related
    ''' party transactions, then the version stamp. cnTpForms must be open before the call, because
    ''' ExecuteNonQuery raises an error on a closed connection. Under the error handling below, that
    ''' error is not raised to the caller: every statement would fail quietly and the Sub would
    ''' return normally. No transaction is opened, so each CREATE TABLE commits on its own as soon
    ''' as it succeeds, and a table created here stays even if a later statement fails.
    ''' </summary>
    Sub UpdateDatabaseTo15_1_0()
        ' With Resume Next, a failing statement is skipped and the next one runs. A CREATE TABLE
        ' that fails, for example because the table already exists from an earlier run, does not
        ' stop the tables after it or the version update at the end. Err is not checked anywhere
        ' in the Sub, so callers get no signal of which statements failed. A maintainer who adds a
        ' step must not assume that the tables before it exist.
        On Error Resume Next
        '-----------------------------------------------------------
        ' Cost Audit Tables
        '-----------------------------------------------------------
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - CostAuditReport2015](" &
            "	[ID] [bigint] IDENTITY(1,1) NOT NULL," &
            "	[CompanyID] [bigint] NULL," &
            "	[FY] [nvarchar](10) NULL," &
            "	[YearDetail] [nvarchar](10) NULL," &
            "	[ReportType] [bit] NULL," &
            "	[WhetherCostAuditorIsLeadAuditor] [nvarchar](max) NULL," &
            "	[CategoryOfCostAuditor] [nvarchar](max) NULL," &
            "	[FirmsRegistrationNumber] [nvarchar](max) NULL," &
            "	[NameOfCostAuditorOrCostAuditorsFirm] [nvarchar](max) NULL," &
            "	[PermanentAccountNumberOfCostAuditorOrCostAuditorsFirm] [nvarchar](max) NULL," &
            "	[AddressOfCostAuditorOrCostAuditorsFirm] [nvarchar](max) NULL," &
            "	[EmailIDOfCostAuditorOrCostAuditorsFirm] [nvarchar](max) NULL," &
            "	[MembershipNumberOfMemberSigningReport] [nvarchar](max) NULL," &
            "	[NameOfMemberSigningReport] [nvarchar](max) NULL," &
            "	[NameOfProductOrIndustry] [nvarchar](max) NULL," &
            "	[SRNNumberOfForm23CFormCRA2] [nvarchar](max) NULL," &
            "	[SRNNumberOfForm23CFormCRA2Additional1] [nvarchar](max) NULL," &
            "	[SRNNumberOfForm23CFormCRA2Additional2] [nvarchar](max) NULL," &
            "	[SRNNumberOfForm23CFormCRA2Additional3] [nvarchar](max) NULL," &
            "	[SRNNumberOfForm23CFormCRA2Additional4] [nvarchar](max) NULL," &
            "	[NumberOfAuditCommitteeMeetingAttendedByCostAuditorDuringYear] [nvarchar](max) NULL," &
            "	[DateOfSigningCostAuditReportAndAnnexureByCostAuditor] [nvarchar](max) NULL," &
            "	[PlaceOfSigningCostAuditReportAndAnnexureByCostAuditor] [nvarchar](max) NULL," &
            "	[DisclosureRegardingAuditOfCostRecordsInConformityWithCostAuditingStandardsExplanatory] [nvarchar](max) NULL," &
            "	[DisclosureRelatingToAvailabilityOfInformationAndExplanationForPurposeOfCostAuditExplanatory] [nvarchar](max) NULL," &
            "	[DisclosureRelatingToMaintenanceOfCostRecordsAsPerRule5OfTheCompaniesCostRecordsAndAuditRules2014Explanatory] [nvarchar](max) NULL," &
            "	[DisclosureRelatingToAvailabilityOfCostRecordsOfBranchesNotVisitedExplanatory] [nvarchar](max) NULL," &
            "	[DisclosureRegardingAvailabilityOfInformationAsPerCompaniesAct2013Explanatory] [nvarchar](max) NULL," &
            "	[DisclosureRelatingToAdequacyOfInternalAuditOfCostRecordsExplanatory] [nvarchar](max) NULL," &
            "	[DisclosureRelatingToTrueAndFairViewOfCostOfProductionOrServiceCostOfSalesMarginAndOtherInformation] [nvarchar](max) NULL," &
            "	[DisclosureRelatingToAvailabilityOfAuditedAndCertifiedCostStatementsAndSchedulesForEachUnitAndEachProductOrServiceExplanatory] [nvarchar](max) NULL," &
            "	[DisclosureRelatingToSubmissionOfPerformanceAppraisalReportExplanatory] [nvarchar](max) NULL," &
            "	[CostAuditorsObservationsOrSuggestionsExplanatory] [nvarchar](max) NULL," &
            "	[MemberName] [nvarchar](max) NULL" &
            ") ON [PRIMARY]"


        ' A new SqlCommand is built for each statement instead of reusing one object with a
        ' changed CommandText. The command is tied to cnTpForms, and no parameters are used,
        ' because the DDL text is entirely literal. This first table declares no PRIMARY KEY
        ' constraint, unlike most of the later ones. Its ID values still come from IDENTITY(1,1),
        ' starting at 1 and rising by 1 for each inserted row.
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        ' A CommandTimeout of 0 removes the client-side time limit for SqlCommand. A slow DDL
        ' statement on a busy server therefore waits instead of failing after the default 30
        ' seconds, and the same setting is repeated for every command in this Sub.
        DBUpdateCommand.CommandTimeout = 0
        ' For DDL, ExecuteNonQuery returns -1 rather than a row count, and the value is discarded
        ' here. The only outcome that matters is whether the statement threw, and Resume Next
        ' hides that too.
        DBUpdateCommand.ExecuteNonQuery()

        ' This report table shares its leading identity, CompanyID, FY, YearDetail and ReportType
        ' columns with the 2015 report table. It adds CostAuditOrderDate and CostAuditNumber,
        ' which the 2015 table lacks. Several of its disclosure columns have names that differ
        ' from those in the 2015 table, so the two tables are not interchangeable when the same
        ' column list is read or written. Like the first table, it declares no primary key.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - CostAuditReportBeforeApril2014](" &
         "	[ID] [bigint] IDENTITY(1,1) NOT NULL," &
         "	[CompanyID] [bigint] NULL," &
         "	[FY] [nvarchar](10) NULL," &
         "	[YearDetail] [nvarchar](10) NULL," &
         "	[ReportType] [bit] NULL," &
         "	[WhetherCostAuditorIsLeadAuditor] [nvarchar](max) NULL," &
         "	[CategoryOfCostAuditor] [nvarchar](max) NULL," &
         "	[FirmsRegistrationNumber] [nvarchar](max) NULL," &
         "	[NameOfCostAuditorOrCostAuditorsFirm] [nvarchar](max) NULL," &
         "	[PermanentAccountNumberOfCostAuditorOrCostAuditorsFirm] [nvarchar](max) NULL," &
         "	[AddressOfCostAuditorOrCostAuditorsFirm] [nvarchar](max) NULL," &
         "	[EmailIDOfCostAuditorOrCostAuditorsFirm] [nvarchar](max) NULL," &
         "	[MembershipNumberOfMemberSigningReport] [nvarchar](max) NULL," &
         "	[NameOfMemberSigningReport] [nvarchar](max) NULL," &
         "	[CostAuditOrderDate] [nvarchar](max) NULL," &
         "	[CostAuditNumber] [nvarchar](max) NULL," &
         "	[NameOfProductOrIndustry] [nvarchar](max) NULL," &
         "	[SRNNumberOfForm23CFormCRA2] [nvarchar](max) NULL," &
         "	[SRNNumberOfForm23CFormCRA2Additional1] [nvarchar](max) NULL," &
         "	[SRNNumberOfForm23CFormCRA2Additional2] [nvarchar](max) NULL," &
         "	[SRNNumberOfForm23CFormCRA2Additional3] [nvarchar](max) NULL," &
         "	[SRNNumberOfForm23CFormCRA2Additional4] [nvarchar](max) NULL," &
         "	[NumberOfAuditCommitteeMeetingAttendedByCostAuditorDuringYear] [nvarchar](max) NULL," &
         "	[DateOfSigningCostAuditReportAndAnnexureByCostAuditor] [nvarchar](max) NULL," &
         "	[PlaceOfSigningCostAuditReportAndAnnexureByCostAuditor] [nvarchar](max) NULL," &
       "	[DisclosureRelatingToAvailabilityOfInformationAndExplanationForPurposeOfCostAuditExplanatory] [nvarchar](max) NULL," &
            "	[DisclosureRelatingToMaintenanceOfCostRecordsAsPerApplicableCostAccountingRecordsRulesExplanatory] [nvarchar](max) NULL," &
            "	[DisclosureRelatingToAvailabilityOfCostRecordsOfBranchesNotVisitedExplanatory] [nvarchar](max) NULL," &
            "	[DisclosureRegardingAvailabilityOfInformationAsPerCompaniesAct1956Explanatory] [nvarchar](max) NULL," &
            "	[DisclosureRegardingConformityOfBooksAndRecordsWithCostAccountingStandardsAndGACAPExplanatory] [nvarchar](max) NULL," &
            "	[DisclosureRelatingToAdequacyOfInternalAuditOfCostRecordsExplanatory] [nvarchar](max) NULL," &
            "	[DisclosureRelatingToAvailabilityOfAuditedAndCertifiedCostStatementsAndSchedulesForEachUnitAndEachProductOrServiceExplanatory] [nvarchar](max) NULL," &
            "	[DisclosureRelatingToSubmissionOfPerformanceAppraisalReportExplanatory] [nvarchar](max) NULL," &
            "	[CostAuditorsObservationsOrSuggestionsExplanatory] [nvarchar](max) NULL," &
            "	[MemberName] [nvarchar](max) NULL" &
            ") ON [PRIMARY]"


        ' The DDL text is fully built before this command is created, so all the column fragments
        ' above are joined by & into one statement. A missing comma between two fragments would
        ' turn the whole statement into a syntax error, which Resume Next would then skip without
        ' notice.
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Rows here describe a product or a service. CETA code and service code columns both exist
        ' side by side, so a row can fill whichever pair applies and leave the other NULL. From
        ' this table on, FY and YearDetail stay nvarchar(10), but the next several tables switch
        ' to nchar(10). The constraint name keeps the "Cost - " prefix, while the other
        ' constraints drop it. Constraint names must be unique within the schema, so each table's
        ' PK name has to differ from the rest.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - ProductOrActivityGroupDetails2015](" &
            "[ID] [bigint] IDENTITY(1,1) NOT NULL," &
            "	[CompanyID] [bigint] NULL," &
            "	[FY] [nvarchar](10) NULL," &
            "	[YearDetail] [nvarchar](10) NULL," &
            "	[ReportType] [bit] NULL," &
            "	[SelectSectorForClassifyingManufacturedProductOrService] [nvarchar](max) NULL," &
            "	[WhetherPreviousYearFiguresAreReported] [nvarchar](max) NULL," &
            "	[DetailsForNotReportingPreviousYearFiguresExplanatory] [nvarchar](max) NULL," &
            "	[NameOfManufacturedProductOrService] [nvarchar](max) NULL," &
            "	[CETACodeOfManufacturedProduct] [nvarchar](max) NULL," &
            "	[SubheadingOfCETACode] [nvarchar](max) NULL," &
             "	[ServiceCode] [nvarchar](max) NULL," &
            "	[SubheadingOfServiceCode] [nvarchar](max) NULL," &
            "	[UnitOfMeasurementForManufacturedProductOrService] [nvarchar](max) NULL," &
            "	[NetOperationalRevenueOfManufacturedProductOrService] [nvarchar](max) NULL," &
            "	[WhetherManufacturedProductOrServiceCoveredUnderCostAudit] [nvarchar](max) NULL," &
            " CONSTRAINT [PK_Cost - ProductOrActivityGroupDetails2015] PRIMARY KEY CLUSTERED " &
            "(	[ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"

        ' The PRIMARY KEY CLUSTERED clause makes ID the physical row order. IGNORE_DUP_KEY = OFF
        ' means an insert that repeats an ID raises an error instead of being silently dropped.
        ' Row locks and page locks stay allowed. STATISTICS_NORECOMPUTE = OFF leaves automatic
        ' statistics updates enabled.
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        ' If this table already exists, the CREATE fails here and the existing table keeps its old
        ' columns. Re-running the Sub therefore does not reshape an existing table.
        DBUpdateCommand.ExecuteNonQuery()

        ' FY and YearDetail are nchar(10) here, a fixed width, so SQL Server pads shorter values
        ' with spaces. For example, "2015-16" (7 characters) is stored as "2015-16" plus 3
        ' trailing spaces. Equality comparisons in SQL ignore the padding, but VB code that reads
        ' the value back gets the 10-character string unless it trims it. A value longer than 10
        ' characters fails the insert with a truncation error. All quantity and capacity figures
        ' are nvarchar(max), so any arithmetic on them needs conversion by the reader.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - QuantitativeInformationofProductOrActivityGroupDetails2015](" &
            "	[ID] [bigint] IDENTITY(1,1) NOT NULL," &
            "	[CompanyID] [bigint] NULL," &
            "	[FY] [nchar](10) NULL," &
            "	[YearDetail] [nchar](10) NULL," &
            "	[ReportType] [bit] NULL," &
            "	[NameOfManufacturedProduct] [nvarchar](max) NULL," &
            "	[CETACodeOfManufacturedProduct] [nvarchar](max) NULL," &
            "	[SubheadingOfCETACode] [nvarchar](max) NULL," &
            "	[UnitOfMeasurementForManufacturedProduct] [nvarchar](max) NULL," &
            "	[InstalledCapacityOnStartOfReportingPeriod] [nvarchar](max) NULL," &
            "	[CapacityEnhancedDuringReportingPeriod] [nvarchar](max) NULL," &
            "	[CapacityAvailableThroughLeasingArrangements] [nvarchar](max) NULL," &
            "	[CapacityAvailableThroughLoanLicenseOrThirdParties] [nvarchar](max) NULL," &
            "	[AvailableCapacityOfManufacturedProduct] [nvarchar](max) NULL," &
            "	[SelfManufacturedQuantity] [nvarchar](max) NULL," &
            "	[QuantityProducedUnderLeasingArrangements] [nvarchar](max) NULL," &
            "	[QuantityProducedOnLoanLicenseOrByThirdPartiesOnJobWork] [nvarchar](max) NULL," &
            "	[ActualProductionQuantity] [nvarchar](max) NULL," &
            "	[ProductionAsPerExciseRecords] [nvarchar](max) NULL," &
            "	[InHouseCapacityUtilization] [nvarchar](max) NULL," &
            "	[DomesticPurchaseOfFinishedGoods] [nvarchar](max) NULL," &
            "	[ImportsOfFinishedGoods] [nvarchar](max) NULL," &
            "	[FinishedGoodsPurchased] [nvarchar](max) NULL," &
            "	[ChangeInStockOfFinishedGoods] [nvarchar](max) NULL," &
            "	[SelfOrCaptiveConsumptionIncludingSamples] [nvarchar](max) NULL," &
            "	[OtherQuantitativeAdjustments] [nvarchar](max) NULL," &
            "	[StockAndOtherAdjustments] [nvarchar](max) NULL," &
            "	[AvailableQuantityForSaleOfProduct] [nvarchar](max) NULL," &
            "	[DomesticSalesOfManufacturedProducts] [nvarchar](max) NULL," &
            "	[DomesticSalesOfTradedProducts] [nvarchar](max) NULL," &
            "	[ExportSaleOfManufacturedProducts] [nvarchar](max) NULL," &
            "	[ExportSaleOfTradedProducts] [nvarchar](max) NULL," &
            "	[QuantitySoldOfManufacturedAndTradedProduct] [nvarchar](max) NULL," &
            "	[NotesToQuantitativeInformationForManufacturedProductExplanatory] [nvarchar](max) NULL," &
            "	[MemberName] [nvarchar](max) NULL," &
            " CONSTRAINT [PK_QuantitativeInformationofProductOrActivityGroupDetails2015] PRIMARY KEY CLUSTERED " &
            "(	[ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"

        ' Each table gets its own command, so a failure here affects only this table. The
        ' remaining statements still run in order.
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' The abridged product cost statement holds both a total amount column and a matching
        ' per-unit column for most cost heads. Examples are CostOfMaterialsConsumed paired with
        ' CostPerUnitOfMaterialsConsumed, and CostOfSalesOfProduct paired with
        ' PerUnitCostOfSalesOfProduct. Both are stored as text, and the table itself does not tie
        ' a per-unit figure to its total or to any quantity column. Keeping them consistent is
        ' left to whatever code writes the rows.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - AbridgedCostStatementOfProductOrActivityGroupDetails2015](" &
            "	[ID] [bigint] IDENTITY(1,1) NOT NULL," &
            "	[CompanyID] [bigint] NULL," &
            "	[FY] [nchar](10) NULL," &
            "	[YearDetail] [nchar](10) NULL," &
            "	[ReportType] [bit] NULL," &
            "	[NameOfManufacturedProduct] [nvarchar](max) NULL," &
            "	[CETACodeOfManufacturedProduct] [nvarchar](max) NULL," &
            "	[SubheadingOfCETACode] [nvarchar](max) NULL," &
            "	[UnitOfMeasurementForManufacturedProduct] [nvarchar](max) NULL," &
            "	[ActualProductionQuantity] [nvarchar](max) NULL," &
            "	[FinishedGoodsPurchased] [nvarchar](max) NULL," &
            "	[ChangeInStockOfFinishedGoods] [nvarchar](max) NULL," &
            "	[SelfOrCaptiveConsumptionIncludingSamples] [nvarchar](max) NULL," &
            "	[OtherQuantitativeAdjustments] [nvarchar](max) NULL," &
            "	[StockAndOtherAdjustments] [nvarchar](max) NULL," &
            "	[QuantitySoldOfManufacturedAndTradedProduct] [nvarchar](max) NULL," &
            "	[CostOfMaterialsConsumed] [nvarchar](max) NULL," &
            "	[CostOfProcessMaterialsOrChemicalsConsumed] [nvarchar](max) NULL," &
            "	[CostOfUtilitiesConsumed] [nvarchar](max) NULL," &
            "	[CostOfDirectEmployees] [nvarchar](max) NULL," &
            "	[CostOfDirectExpenses] [nvarchar](max) NULL," &
            "	[CostOfStoresAndSparesConsumed] [nvarchar](max) NULL," &
            "	[CostOfRepairsAndMaintenance] [nvarchar](max) NULL," &
            "	[CostOfQualityControl] [nvarchar](max) NULL," &
            "	[CostOfResearchAndDevelopment] [nvarchar](max) NULL," &
            "	[CostOfTechnicalKnowhowFeeOrRoyalty] [nvarchar](max) NULL," &
            "	[CostOfDepreciationOrAmortization] [nvarchar](max) NULL," &
            "	[CostOfOtherProductionOverheads] [nvarchar](max) NULL," &
            "	[CostOfIndustrySpecificOperatingExpenses] [nvarchar](max) NULL," &
            "	[InputsAndConversionCostOfProduct] [nvarchar](max) NULL," &
            "	[CostOfIncreaseDecreaseInWorkInProgress] [nvarchar](max) NULL," &
            "	[CreditsForRecoveries] [nvarchar](max) NULL," &
            "	[CostOfPrimaryPacking] [nvarchar](max) NULL," &
            "	[CostOfProductionOrOperations] [nvarchar](max) NULL," &
            "	[CostOfFinishedGoodsPurchased] [nvarchar](max) NULL," &
            "	[CostOfProductionAndPurchases] [nvarchar](max) NULL," &
            "	[CostOfIncreaseDecreaseInFinishedGoods] [nvarchar](max) NULL," &
            "	[CostOfSelfOrCaptiveConsumption] [nvarchar](max) NULL," &
            "	[CostOfOtherAdjustments] [nvarchar](max) NULL," &
            "	[CostOfProductionOrOperationsOfGoodsSold] [nvarchar](max) NULL," &
            "	[CostOfAdministrativeOverheads] [nvarchar](max) NULL," &
            "	[CostOfSecondaryPacking] [nvarchar](max) NULL," &
            "	[CostOfSellingAndDistributionOverheads] [nvarchar](max) NULL," &
            "	[CostOfSalesBeforeInterest] [nvarchar](max) NULL," &
            "	[CostOfInterestAndFinancingCharges] [nvarchar](max) NULL," &
            "	[CostOfSalesOfProduct] [nvarchar](max) NULL," &
            "	[NetSalesRealizationOfProduct] [nvarchar](max) NULL," &
            "	[AmountOfMarginOfProductAsPerCostAccounts] [nvarchar](max) NULL," &
            "	[CostPerUnitOfMaterialsConsumed] [nvarchar](max) NULL," &
            "	[CostPerUnitOfProcessMaterialsOrChemicalsConsumed] [nvarchar](max) NULL," &
            "	[CostPerUnitOfUtilitiesConsumed] [nvarchar](max) NULL," &
            "	[CostPerUnitOfDirectEmployees] [nvarchar](max) NULL," &
            "	[CostPerUnitOfDirectExpenses] [nvarchar](max) NULL," &
            "	[CostPerUnitOfStoresAndSparesConsumed] [nvarchar](max) NULL," &
            "	[CostPerUnitOfRepairsAndMaintenance] [nvarchar](max) NULL," &
            "	[CostPerUnitOfQualityControl] [nvarchar](max) NULL," &
            "	[CostPerUnitOfResearchAndDevelopment] [nvarchar](max) NULL," &
            "	[CostPerUnitOfTechnicalKnowhowFeeOrRoyalty] [nvarchar](max) NULL," &
            "	[CostPerUnitOfDepreciationOrAmortization] [nvarchar](max) NULL," &
            "	[CostPerUnitOfOtherProductionOverheads] [nvarchar](max) NULL," &
            "	[CostPerUnitOfIndustrySpecificOperatingExpenses] [nvarchar](max) NULL," &
            "	[CostPerUnitOfTotalInputsAndConversionCostForProduct] [nvarchar](max) NULL," &
            "	[CostPerUnitOfIncreaseDecreaseInWorkInProgress] [nvarchar](max) NULL," &
            "	[CostPerUnitOfCreditsForRecoveries] [nvarchar](max) NULL," &
            "	[CostPerUnitOfPrimaryPacking] [nvarchar](max) NULL," &
            "	[CostPerUnitOfProductionOrOperations] [nvarchar](max) NULL," &
            "	[CostPerUnitOfFinishedGoodsPurchased] [nvarchar](max) NULL," &
            "	[CostPerUnitOfProductionAndPurchases] [nvarchar](max) NULL," &
            "	[CostPerUnitOfStockAndOtherAdjustments] [nvarchar](max) NULL," &
            "	[PerUnitCostOfProductionOrOperationsOfGoodsSold] [nvarchar](max) NULL," &
            "	[CostPerUnitOfAdministrativeOverheads] [nvarchar](max) NULL," &
            "	[CostPerUnitOfSecondaryPacking] [nvarchar](max) NULL," &
            "	[CostPerUnitOfSellingAndDistributionOverheads] [nvarchar](max) NULL," &
            "	[CostPerUnitOfSalesBeforeInterest] [nvarchar](max) NULL," &
            "	[CostPerUnitOfInterestAndFinancingCharges] [nvarchar](max) NULL," &
            "	[PerUnitCostOfSalesOfProduct] [nvarchar](max) NULL," &
            "	[PerUnitNetSalesRealizationOfProduct] [nvarchar](max) NULL," &
            "	[PerUnitMarginAsPerCostAccountsOfProduct] [nvarchar](max) NULL," &
            "	[NotesToAbridgedCostStatementOfManufacturedProductExplanatory] [nvarchar](max) NULL," &
            "	[MemberName] [nvarchar](max) NULL," &
            " CONSTRAINT [PK_AbridgedCostStatementOfProductOrActivityGroupDetails2015] PRIMARY KEY CLUSTERED " &
            "(	[ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"

        ' This is the widest statement in the Sub. nvarchar(max) columns can be stored off-row, so
        ' the many text columns do not push the table past SQL Server's in-row size limit.
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' The material detail lines carry the same product name, CETA code and subheading columns
        ' as the product cost statement. No foreign key is declared, so the link between a detail
        ' row and its product row exists only through matching text values. This matching is done
        ' together with CompanyID, FY, YearDetail and ReportType. Quantity, rate and cost are
        ' separate text columns, and the table does not check that cost equals quantity times
        ' rate.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - AbridgedCostStatementDetailsOfMaterialConsumed2015](" &
            "	[ID] [bigint] IDENTITY(1,1) NOT NULL," &
            "	[CompanyID] [bigint] NULL," &
            "	[FY] [nchar](10) NULL," &
            "	[YearDetail] [nchar](10) NULL," &
            "	[ReportType] [bit] NULL," &
            "	[NameOfManufacturedProduct] [nvarchar](max) NULL," &
            "	[CETACodeOfManufacturedProduct] [nvarchar](max) NULL," &
            "	[SubheadingOfCETACode] [nvarchar](max) NULL," &
            "	[DescriptionOfMaterial] [nvarchar](max) NULL," &
            "	[NatureOfMaterialConsumed] [nvarchar](max) NULL," &
            "	[UnitOfMaterialConsumed] [nvarchar](max) NULL," &
            "	[QuantityOfMaterialConsumed] [nvarchar](max) NULL," &
            "	[RateOfMaterialConsumed] [nvarchar](max) NULL," &
            "	[CostOfMaterialsConsumed] [nvarchar](max) NULL," &
            "	[NotesToDetailsOfMaterialsConsumedExplanatory] [nvarchar](max) NULL," &
            "	[MemberName] [nvarchar](max) NULL," &
            " CONSTRAINT [PK_AbridgedCostStatementDetailsOfMaterialConsumed2015] PRIMARY KEY CLUSTERED " &
            "(	[ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"

        ' Creation order among these tables does not matter to SQL Server, because none of them
        ' references another through a constraint.
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Utility detail lines follow the same layout as the material detail lines, except that
        ' there is no nature-of-material column. Rows join back to the product cost statement only
        ' by the repeated product name and code values.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - AbridgedCostStatementDetailsOfUtilities2015](" &
            "	[ID] [bigint] IDENTITY(1,1) NOT NULL," &
            "	[CompanyID] [bigint] NULL," &
            "	[FY] [nchar](10) NULL," &
            "	[YearDetail] [nchar](10) NULL," &
            "	[ReportType] [bit] NULL," &
            "	[NameOfManufacturedProduct] [nvarchar](max) NULL," &
            "	[CETACodeOfManufacturedProduct] [nvarchar](max) NULL," &
            "	[SubheadingOfCETACode] [nvarchar](max) NULL," &
            "	[DescriptionOfUtilitiesConsumed] [nvarchar](max) NULL," &
            "	[UnitOfUtilitiesConsumed] [nvarchar](max) NULL," &
            "	[QuantityOfUtilitiesConsumed] [nvarchar](max) NULL," &
            "	[RateOfUtilitiesConsumed] [nvarchar](max) NULL," &
            "	[CostOfUtilitiesConsumed] [nvarchar](max) NULL," &
            "	[NotesToUtilitiesExplanatory] [nvarchar](max) NULL," &
            "	[MemberName] [nvarchar](max) NULL," &
            " CONSTRAINT [PK_AbridgedCostStatementDetailsOfUtilities2015] PRIMARY KEY CLUSTERED " &
            "(	[ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"

        ' If cnTpForms has been closed or broken by an earlier failure, this and every later
        ' ExecuteNonQuery fail. Each failure is skipped silently in the same way.
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' This detail table holds only a description, a cost amount and a notes column for each
        ' industry-specific expense line. It has no quantity or rate columns, unlike the material
        ' and utility details.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - AbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesDetails2015](" &
            "	[ID] [bigint] IDENTITY(1,1) NOT NULL," &
            "	[CompanyID] [bigint] NULL," &
            "	[FY] [nchar](10) NULL," &
            "	[YearDetail] [nchar](10) NULL," &
            "	[ReportType] [bit] NULL," &
            "	[NameOfManufacturedProduct] [nvarchar](max) NULL," &
            "	[CETACodeOfManufacturedProduct] [nvarchar](max) NULL," &
            "	[SubheadingOfCETACode] [nvarchar](max) NULL," &
            "	[DescriptionOfIndustrySpecificElementsOfOperatingExpenses] [nvarchar](max) NULL," &
            "	[CostOfIndustrySpecificOperatingExpenses] [nvarchar](max) NULL," &
            "	[NotesToDetailsOfIndustrySpecificOperatingExpensesExplanatory] [nvarchar](max) NULL," &
            "	[MemberName] [nvarchar](max) NULL," &
            " CONSTRAINT [PK_AbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesDetails2015] PRIMARY KEY CLUSTERED " &
            "(	[ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"

        ' The constraint name here matches the table name without the "Cost - " prefix, following
        ' the pattern used from the quantitative product table onward.
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' The service counterpart of the quantitative product table replaces the CETA code and
        ' subheading with ServiceCode and SubheadingOfServiceCode. Its capacity columns are own,
        ' contractual and outsourced services rather than leasing and loan-licence production.
        ' InstalledCapacityOnStartOfReportingPeriod and CapacityEnhancedDuringReportingPeriod keep
        ' the same names as in the product table. Code that reads either table by these column
        ' names can therefore handle both.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - QuantitativeInformationofServiceDetails2015](" &
            "	[ID] [bigint] IDENTITY(1,1) NOT NULL," &
            "	[CompanyID] [bigint] NULL," &
            "	[FY] [nchar](10) NULL," &
            "	[YearDetail] [nchar](10) NULL," &
            "	[ReportType] [bit] NULL," &
            "	[NameOfService] [nvarchar](max) NULL," &
             "	[ServiceCode] [nvarchar](max) NULL," &
            "	[SubheadingOfServiceCode] [nvarchar](max) NULL," &
            "	[UnitOfMeasurementForService] [nvarchar](max) NULL," &
            "	[InstalledCapacityOnStartOfReportingPeriod] [nvarchar](max) NULL," &
            "	[CapacityEnhancedDuringReportingPeriod] [nvarchar](max) NULL," &
            "	[AvailableCapacityOfService] [nvarchar](max) NULL," &
            "	[OwnServices] [nvarchar](max) NULL," &
            "	[ServicesUnderContractualArrangement] [nvarchar](max) NULL," &
            "	[OutsourcedServices] [nvarchar](max) NULL," &
            "	[ActualServiceProvided] [nvarchar](max) NULL," &
            "	[ServicesProvidedAsPerServiceTaxRecords] [nvarchar](max) NULL," &
            "	[InHouseCapacityUtilization] [nvarchar](max) NULL," &
            "	[DomesticServiceRendered] [nvarchar](max) NULL," &
            "	[ExportServiceRendered] [nvarchar](max) NULL," &
            "	[ActualServiceRendered] [nvarchar](max) NULL," &
            "	[NotesToQuantitativeInformationForServiceExplanatory] [nvarchar](max) NULL," &
            "	[MemberName] [nvarchar](max) NULL," &
            " CONSTRAINT [PK_QuantitativeInformationofServiceDetails2015] PRIMARY KEY CLUSTERED " &
            "(	[ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"

        ' Errors from this command, such as the table already existing, fall through to the next
        ' statement like every other command here.
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()


        ' The abridged service cost statement mirrors the product version. It pairs each cost head
        ' with a CostPerUnit or PerUnit column and stores everything as nvarchar(max). It has
        ' service-specific heads such as CostOfOutsourcedOrContractualServices and
        ' CostOfServiceAvailable, and it has no packing or work-in-progress columns. FY and
        ' YearDetail are nchar(10), so the padding described for the quantitative product table
        ' applies here too.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - AbridgedCostStatementOfProductOrServiceGroupDetails2015](" &
            "[ID] [bigint] IDENTITY(1,1) NOT NULL," &
            "	[CompanyID] [bigint] NULL," &
            "	[FY] [nchar](10) NULL," &
            "	[YearDetail] [nchar](10) NULL," &
            "	[ReportType] [bit] NULL," &
            "	[NameOfService] [nvarchar](max) NULL," &
            "	[ServiceCode] [nvarchar](max) NULL," &
            "	[SubheadingOfServiceCode] [nvarchar](max) NULL," &
            "	[UnitOfMeasurementForService] [nvarchar](max) NULL," &
            "	[ActualServiceProvided] [nvarchar](max) NULL," &
            "	[CaptiveConsumption] [nvarchar](max) NULL," &
            "	[OtherQuantitativeAdjustments] [nvarchar](max) NULL," &
            "	[ActualServiceRendered] [nvarchar](max) NULL," &
            "	[CostOfMaterialsConsumed] [nvarchar](max) NULL," &
            "	[CostOfUtilitiesConsumed] [nvarchar](max) NULL," &
            "	[CostOfDirectEmployees] [nvarchar](max) NULL," &
            "	[CostOfDirectExpenses] [nvarchar](max) NULL," &
            "	[CostOfStoresAndSparesConsumed] [nvarchar](max) NULL," &
            "	[CostOfRepairsAndMaintenance] [nvarchar](max) NULL," &
            "	[CostOfQualityControl] [nvarchar](max) NULL," &
            "	[CostOfResearchAndDevelopment] [nvarchar](max) NULL," &
            "	[CostOfTechnicalKnowhowFeeOrRoyalty] [nvarchar](max) NULL," &
            "	[CostOfDepreciationOrAmortization] [nvarchar](max) NULL," &
            "	[CostOfOtherOverheads] [nvarchar](max) NULL," &
            "	[CostOfIndustrySpecificOperatingExpenses] [nvarchar](max) NULL," &
            "	[InputsAndConversionCostForService] [nvarchar](max) NULL," &
            "	[CreditsForRecoveries] [nvarchar](max) NULL," &
            "	[CostOfServiceProvided] [nvarchar](max) NULL," &
            "	[CostOfOutsourcedOrContractualServices] [nvarchar](max) NULL," &
            "	[CostOfServiceAvailable] [nvarchar](max) NULL," &
            "	[CostOfSelfOrCaptiveConsumption] [nvarchar](max) NULL," &
            "	[CostOfOtherAdjustments] [nvarchar](max) NULL," &
            "	[CostOfServicesSold] [nvarchar](max) NULL," &
            "	[CostOfAdministrativeOverheads] [nvarchar](max) NULL," &
            "	[CostOfSellingAndDistributionOverheads] [nvarchar](max) NULL," &
            "	[CostOfServiceBeforeInterest] [nvarchar](max) NULL," &
            "	[CostOfInterestAndFinancingCharges] [nvarchar](max) NULL," &
            "	[CostOfSalesOfService] [nvarchar](max) NULL," &
            "	[NetSalesRealizationOfService] [nvarchar](max) NULL," &
            "	[AmountOfMarginOfServiceAsPerCostAccounts] [nvarchar](max) NULL," &
            "	[CostPerUnitOfMaterialsConsumed] [nvarchar](max) NULL," &
            "	[CostPerUnitOfUtilitiesConsumed] [nvarchar](max) NULL," &
            "	[CostPerUnitOfDirectEmployees] [nvarchar](max) NULL," &
            "	[CostPerUnitOfDirectExpenses] [nvarchar](max) NULL," &
            "	[CostPerUnitOfStoresAndSparesConsumed] [nvarchar](max) NULL," &
            "	[CostPerUnitOfRepairsAndMaintenance] [nvarchar](max) NULL," &
            "	[CostPerUnitOfQualityControl] [nvarchar](max) NULL," &
            "	[CostPerUnitOfResearchAndDevelopment] [nvarchar](max) NULL," &
            "	[CostPerUnitOfTechnicalKnowhowFeeOrRoyalty] [nvarchar](max) NULL," &
            "	[CostPerUnitOfDepreciationOrAmortization] [nvarchar](max) NULL," &
            "	[CostPerUnitOfOtherOverheads] [nvarchar](max) NULL," &
            "	[CostPerUnitOfIndustrySpecificOperatingExpenses] [nvarchar](max) NULL," &
            "	[CostPerUnitOfTotalInputsAndConversionCostForService] [nvarchar](max) NULL," &
            "	[CostPerUnitOfCreditsForRecoveries] [nvarchar](max) NULL," &
            "	[CostPerUnitOfServiceProvided] [nvarchar](max) NULL," &
            "	[CostPerUnitOfOutsourcedOrContractualServices] [nvarchar](max) NULL," &
            "	[CostPerUnitOfServiceAvailable] [nvarchar](max) NULL," &
            "	[CostPerUnitOfOtherAdjustments] [nvarchar](max) NULL," &
            "	[PerUnitCostOfServicesSoldOfService] [nvarchar](max) NULL," &
            "	[CostPerUnitOfAdministrativeOverheads] [nvarchar](max) NULL," &
            "	[CostPerUnitOfSellingAndDistributionOverheads] [nvarchar](max) NULL," &
            "	[PerUnitCostOfServicesSoldBeforeInterest] [nvarchar](max) NULL," &
            "	[CostPerUnitOfInterestAndFinancingCharges] [nvarchar](max) NULL," &
            "	[PerUnitCostOfServicesSold] [nvarchar](max) NULL," &
            "	[PerUnitNetSalesRealizationOfService] [nvarchar](max) NULL," &
            "	[PerUnitMarginAsPerCostAccountsOfService] [nvarchar](max) NULL," &
            "	[NotesToAbridgedCostStatementOfServiceExplanatory] [nvarchar](max) NULL," &
            "	[MemberName] [nvarchar](max) NULL," &
            " CONSTRAINT [PK_AbridgedCostStatementOfProductOrServiceGroupDetails2015] PRIMARY KEY CLUSTERED " &
            "(	[ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"

        ' When this statement succeeds, the service cost statement table exists with the
        ' constraint name given in its text.
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        DBUpdatestring = "CREATE TABLE [dbo].[Cost - AbridgedCostStatementOfProductOrServiceGroupDetails2015](" &
            "[ID] [bigint] IDENTITY(1,1) NOT NULL," &
            "	[CompanyID] [bigint] NULL," &
            "	[FY] [nchar](10) NULL," &
            "	[YearDetail] [nchar](10) NULL," &
            "	[ReportType] [bit] NULL," &
            "	[NameOfService] [nvarchar](max) NULL," &
            "	[ServiceCode] [nvarchar](max) NULL," &
            "	[SubheadingOfServiceCode] [nvarchar](max) NULL," &
            "	[UnitOfMeasurementForService] [nvarchar](max) NULL," &
            "	[ActualServiceProvided] [nvarchar](max) NULL," &
            "	[CaptiveConsumption] [nvarchar](max) NULL," &
            "	[OtherQuantitativeAdjustments] [nvarchar](max) NULL," &
            "	[ActualServiceRendered] [nvarchar](max) NULL," &
            "	[CostOfMaterialsConsumed] [nvarchar](max) NULL," &
            "	[CostOfUtilitiesConsumed] [nvarchar](max) NULL," &
            "	[CostOfDirectEmployees] [nvarchar](max) NULL," &
            "	[CostOfDirectExpenses] [nvarchar](max) NULL," &
            "	[CostOfStoresAndSparesConsumed] [nvarchar](max) NULL," &
            "	[CostOfRepairsAndMaintenance] [nvarchar](max) NULL," &
            "	[CostOfQualityControl] [nvarchar](max) NULL," &
            "	[CostOfResearchAndDevelopment] [nvarchar](max) NULL," &
            "	[CostOfTechnicalKnowhowFeeOrRoyalty] [nvarchar](max) NULL," &
            "	[CostOfDepreciationOrAmortization] [nvarchar](max) NULL," &
            "	[CostOfOtherOverheads] [nvarchar](max) NULL," &
            "	[CostOfIndustrySpecificOperatingExpenses] [nvarchar](max) NULL," &
            "	[InputsAndConversionCostForService] [nvarchar](max) NULL," &
            "	[CreditsForRecoveries] [nvarchar](max) NULL," &
            "	[CostOfServiceProvided] [nvarchar](max) NULL," &
            "	[CostOfOutsourcedOrContractualServices] [nvarchar](max) NULL," &
            "	[CostOfServiceAvailable] [nvarchar](max) NULL," &
            "	[CostOfSelfOrCaptiveConsumption] [nvarchar](max) NULL," &
            "	[CostOfOtherAdjustments] [nvarchar](max) NULL," &
            "	[CostOfServicesSold] [nvarchar](max) NULL," &
            "	[CostOfAdministrativeOverheads] [nvarchar](max) NULL," &
            "	[CostOfSellingAndDistributionOverheads] [nvarchar](max) NULL," &
            "	[CostOfServiceBeforeInterest] [nvarchar](max) NULL," &
            "	[CostOfInterestAndFinancingCharges] [nvarchar](max) NULL," &
            "	[CostOfSalesOfService] [nvarchar](max) NULL," &
            "	[NetSalesRealizationOfService] [nvarchar](max) NULL," &
            "	[AmountOfMarginOfServiceAsPerCostAccounts] [nvarchar](max) NULL," &
            "	[CostPerUnitOfMaterialsConsumed] [nvarchar](max) NULL," &
            "	[CostPerUnitOfUtilitiesConsumed] [nvarchar](max) NULL," &
            "	[CostPerUnitOfDirectEmployees] [nvarchar](max) NULL," &
            "	[CostPerUnitOfDirectExpenses] [nvarchar](max) NULL," &
            "	[CostPerUnitOfStoresAndSparesConsumed] [nvarchar](max) NULL," &
            "	[CostPerUnitOfRepairsAndMaintenance] [nvarchar](max) NULL," &
            "	[CostPerUnitOfQualityControl] [nvarchar](max) NULL," &
            "	[CostPerUnitOfResearchAndDevelopment] [nvarchar](max) NULL," &
            "	[CostPerUnitOfTechnicalKnowhowFeeOrRoyalty] [nvarchar](max) NULL," &
            "	[CostPerUnitOfDepreciationOrAmortization] [nvarchar](max) NULL," &
            "	[CostPerUnitOfOtherOverheads] [nvarchar](max) NULL," &
            "	[CostPerUnitOfIndustrySpecificOperatingExpenses] [nvarchar](max) NULL," &
            "	[CostPerUnitOfTotalInputsAndConversionCostForService] [nvarchar](max) NULL," &
            "	[CostPerUnitOfCreditsForRecoveries] [nvarchar](max) NULL," &
            "	[CostPerUnitOfServiceProvided] [nvarchar](max) NULL," &
            "	[CostPerUnitOfOutsourcedOrContractualServices] [nvarchar](max) NULL," &
            "	[CostPerUnitOfServiceAvailable] [nvarchar](max) NULL," &
            "	[CostPerUnitOfOtherAdjustments] [nvarchar](max) NULL," &
            "	[PerUnitCostOfServicesSoldOfService] [nvarchar](max) NULL," &
            "	[CostPerUnitOfAdministrativeOverheads] [nvarchar](max) NULL," &
            "	[CostPerUnitOfSellingAndDistributionOverheads] [nvarchar](max) NULL," &
            "	[PerUnitCostOfServicesSoldBeforeInterest] [nvarchar](max) NULL," &
            "	[CostPerUnitOfInterestAndFinancingCharges] [nvarchar](max) NULL," &
            "	[PerUnitCostOfServicesSold] [nvarchar](max) NULL," &
            "	[PerUnitNetSalesRealizationOfService] [nvarchar](max) NULL," &
            "	[PerUnitMarginAsPerCostAccountsOfService] [nvarchar](max) NULL," &
            "	[NotesToAbridgedCostStatementOfServiceExplanatory] [nvarchar](max) NULL," &
            "	[MemberName] [nvarchar](max) NULL," &
            " CONSTRAINT [PK_AbridgedCostStatementOfProductOrServiceGroupDetails2015] PRIMARY KEY CLUSTERED " &
            "(	[ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' The service material detail table repeats the product material detail layout with
        ' service name and code columns in place of the product and CETA columns. Its separate
        ' table and constraint names keep it from colliding with the product version created
        ' earlier.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - AbridgedCostStatementDetailsOfMaterialConsumedService2015](" &
            "	[ID] [bigint] IDENTITY(1,1) NOT NULL," &
            "	[CompanyID] [bigint] NULL," &
            "	[FY] [nchar](10) NULL," &
            "	[YearDetail] [nchar](10) NULL," &
            "	[ReportType] [bit] NULL," &
            "	[NameOfService] [nvarchar](max) NULL," &
            "	[ServiceCode] [nvarchar](max) NULL," &
            "	[SubheadingOfServiceCode] [nvarchar](max) NULL," &
            "	[DescriptionOfMaterial] [nvarchar](max) NULL," &
            "	[NatureOfMaterialConsumed] [nvarchar](max) NULL," &
            "	[UnitOfMaterialConsumed] [nvarchar](max) NULL," &
            "	[QuantityOfMaterialConsumed] [nvarchar](max) NULL," &
            "	[RateOfMaterialConsumed] [nvarchar](max) NULL," &
            "	[CostOfMaterialsConsumed] [nvarchar](max) NULL," &
            "	[NotesToDetailsOfMaterialsConsumedExplanatory] [nvarchar](max) NULL," &
            "	[MemberName] [nvarchar](max) NULL," &
            " CONSTRAINT [PK_AbridgedCostStatementDetailsOfMaterialConsumedService2015] PRIMARY KEY CLUSTERED " &
            "(	[ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"

        ' The product and service material detail tables are created by separate commands. Either
        ' one can exist without the other if one of the statements fails.
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Service utility detail lines match the product utility detail layout, keyed by service
        ' name and code instead of product name and CETA code.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - AbridgedCostStatementDetailsOfUtilitiesService2015](" &
            "	[ID] [bigint] IDENTITY(1,1) NOT NULL," &
            "	[CompanyID] [bigint] NULL," &
            "	[FY] [nchar](10) NULL," &
            "	[YearDetail] [nchar](10) NULL," &
            "	[ReportType] [bit] NULL," &
            "	[NameOfService] [nvarchar](max) NULL," &
            "	[ServiceCode] [nvarchar](max) NULL," &
            "	[SubheadingOfServiceCode] [nvarchar](max) NULL," &
            "	[DescriptionOfUtilitiesConsumed] [nvarchar](max) NULL," &
            "	[UnitOfUtilitiesConsumed] [nvarchar](max) NULL," &
            "	[QuantityOfUtilitiesConsumed] [nvarchar](max) NULL," &
            "	[RateOfUtilitiesConsumed] [nvarchar](max) NULL," &
            "	[CostOfUtilitiesConsumed] [nvarchar](max) NULL," &
            "	[NotesToUtilitiesExplanatory] [nvarchar](max) NULL," &
            "	[MemberName] [nvarchar](max) NULL," &
            " CONSTRAINT [PK_AbridgedCostStatementDetailsOfUtilitiesService2015] PRIMARY KEY CLUSTERED " &
            "(	[ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"

        ' As with the other commands, a CommandTimeout of 0 lets this DDL wait as long as the
        ' server needs.
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' This is the service counterpart of the industry-specific operating expense detail table.
        ' Only the identifying columns change, and its constraint name carries the Service suffix
        ' so it stays distinct from the product version.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - AbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesDetailsService2015](" &
            "	[ID] [bigint] IDENTITY(1,1) NOT NULL," &
            "	[CompanyID] [bigint] NULL," &
            "	[FY] [nchar](10) NULL," &
            "	[YearDetail] [nchar](10) NULL," &
            "	[ReportType] [bit] NULL," &
            "	[NameOfService] [nvarchar](max) NULL," &
            "	[ServiceCode] [nvarchar](max) NULL," &
            "	[SubheadingOfServiceCode] [nvarchar](max) NULL," &
            "	[DescriptionOfIndustrySpecificElementsOfOperatingExpenses] [nvarchar](max) NULL," &
            "	[CostOfIndustrySpecificOperatingExpenses] [nvarchar](max) NULL," &
            "	[NotesToDetailsOfIndustrySpecificOperatingExpensesExplanatory] [nvarchar](max) NULL," &
            "	[MemberName] [nvarchar](max) NULL," &
            " CONSTRAINT [PK_AbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesDetailsService2015] PRIMARY KEY CLUSTERED " &
            "(	[ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"

        ' This command creates the last of the product and service cost tables before the
        ' profitability table.
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Here FY and YearDetail are nvarchar(50), wider than the 10 characters used elsewhere and
        ' without padding. A year string that fits in this table may still be too long for the
        ' nchar(10) columns of the other tables. Sales, CostOfSales and Margin are stored as text.
        ' The table does not enforce Margin = Sales - CostOfSales; for example, 500 and 420 would
        ' need the writer to store 80 itself.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - ProfitabilityOfProductOrService2015](" &
            "	[ID] [bigint] IDENTITY(1,1) NOT NULL," &
            "	[CompanyID] [bigint] NULL," &
            "	[FY] [nvarchar](50) NULL," &
            "	[YearDetail] [nvarchar](50) NULL," &
            "	[ReportType] [bit] NULL," &
            "	[NameOfManufacturedProductOrService] [nvarchar](max) NULL," &
            "	[CETACodeOfManufacturedProduct] [nvarchar](max) NULL," &
            "	[SubheadingOfCETACode] [nvarchar](max) NULL," &
            "	[ServiceCode] [nvarchar](max) NULL," &
            "	[SubheadingOfServiceCode] [nvarchar](max) NULL," &
            "	[Sales] [nvarchar](max) NULL," &
            "	[CostOfSales] [nvarchar](max) NULL," &
            "	[Margin] [nvarchar](max) NULL," &
            "	[NotesToManufacturedProductAndServiceProfitabilityStatementExplanatory] [nvarchar](max) NULL," &
            "	[MemberName] [nvarchar](max) NULL," &
            " CONSTRAINT [PK_ProfitabilityOfProductOrService2015] PRIMARY KEY CLUSTERED " &
            "(	[ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"

        ' The profitability table is complete once this command succeeds. Nothing later in the Sub
        ' depends on it.
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        '------------------------------------------------------------
        ' Related Party Transactions
        '------------------------------------------------------------

        DBUpdatestring = "CREATE TABLE [dbo].[Cost - RelatedPartyTransactions2015](" &
            "	[ID] [bigint] IDENTITY(1,1) NOT NULL," &
            "	[CompanyID] [bigint] NULL," &
            "	[FY] [nvarchar](10) NULL," &
            "	[ReportType] [bit] NULL," &
            "	[YearDetail] [nvarchar](10) NULL," &
            "	[NatureOfRelatedPartyTransactionsDomain] [nvarchar](max) NULL," &
            "	[NameOfRelatedParty] [nvarchar](max) NULL," &
            "	[CINOfRelatedParty] [nvarchar](max) NULL," &
            "	[PermanentAccountNumberOfRelatedParty] [nvarchar](max) NULL," &
            "	[IdentificationNumberOfForeignRelatedPartyInCountryOfIncorporationOrResidence] [nvarchar](max) NULL," &
            "	[NatureOfIssuingAuthorityInCountryOfIncorporationOrResidence] [nvarchar](max) NULL," &
            "	[CountryOfRelatedParty] [nvarchar](max) NULL," &
            "	[NameOfProductOrService] [nvarchar](max) NULL," &
            "	[ProductOrServiceCode] [nvarchar](max) NULL," &
            "	[AggregateQuantityOfRelatedPartyTransaction] [nvarchar](max) NULL," &
            "	[AverageTransferPriceOfRelatedPartyTransaction] [nvarchar](max) NULL," &
            "	[AggregateAmountOfTransaction] [nvarchar](max) NULL," &
            "	[AverageNormalPriceOfRelatedPartyTransaction] [nvarchar](max) NULL," &
            "	[BasisAdoptedToDetermineNormalPriceOfRelatedPartyTransaction] [nvarchar](max) NULL," &
            "	[DescriptionOfOtherBasisAdoptedToDetermineNormalPrice] [nvarchar](max) NULL," &
            "	[NotesToRelatedPartyTransactionExplanatory] [nvarchar](max) NULL," &
            "	[MemberName] [nvarchar](max) NULL," &
            " CONSTRAINT [PK_RelatedPartyTransactions2015] PRIMARY KEY CLUSTERED " &
            "(	[ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"

        ' In the related party table, ReportType comes before YearDetail, the reverse of every
        ' other table here. Code that inserts without a column list or reads columns by position
        ' must follow this table's own order, not the order of its neighbours. The table also has
        ' CIN, PAN, foreign identification and country columns for the related party, each held as
        ' nvarchar(max).
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        ' This is the last CREATE TABLE in the Sub. Only the version update follows, and it runs
        ' whether or not any of the tables above were created.
        DBUpdateCommand.ExecuteNonQuery()

        '-------------------------------------------------------
        ' Database Version
        '-------------------------------------------------------
        DBUpdatestring = "Delete From [DatabaseVersion] "
        ' The Delete and the Insert are sent together as one batch, separated by a line break. The
        ' Delete has no WHERE clause, so the table ends up holding only the single row inserted
        ' here. The Insert gives no column list, so it depends on DatabaseVersion having exactly
        ' four columns in this order: version text, then 15 and 1 as numbers matching the text,
        ' then the trailing string. The batch is not wrapped in a transaction. If the Delete
        ' succeeds and the Insert fails, the table is left empty.
        DBUpdatestring += vbCrLf & "Insert Into [DatabaseVersion] Values ('15.1.0',15,1,'TaxPro XBRL')"
        ' A fresh command is created for the version batch, again bound to cnTpForms.
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        ' The version stamp is written even when some or all of the CREATE TABLE statements above
        ' failed. A database at this version is therefore not proof that every table exists, and
        ' code that needs a table should check for it directly.
        DBUpdateCommand.ExecuteNonQuery()
    End Sub
#End Region

End Module
