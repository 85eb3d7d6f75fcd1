' Upgrades an existing SQL Server database to schema level 12.1.0 by creating a fixed set of
' compliance, cost-statement and taxonomy reference tables, then rewriting the version record. One
' Sub does all the work in a fixed pattern: it builds each CREATE TABLE statement into the shared
' string DBUpdatestring, wraps it in a new SqlCommand on the shared connection cnTpForms, keeps
' that command in the shared DBUpdateCommand, and runs it with no timeout before building the
' next. Because the Sub runs under On Error Resume Next, a failing statement is skipped and the
' following one still runs, so the version write at the end happens whether or not every table was
' created. None of the tables reference one another, so their order does not matter, but the
' version write is placed after all of them. Nothing here opens or closes cnTpForms, so the caller
' must hand over an already open connection.
Imports System.Data.SqlClient

Partial Module DBPatches

#Region "Database Updation"


    ''' <summary>
    ''' Takes no arguments and returns nothing, and because every error is resumed, no exception
    ''' reaches the caller. A caller can tell what happened only by reading the DatabaseVersion
    ''' table or checking which tables exist afterwards. The module-level fields DBUpdatestring and
    ''' DBUpdateCommand are overwritten on every step, so anything else that uses them must not
    ''' expect their earlier values to survive this call.
    ''' </summary>
    Public Sub UpdateDatabaseTo12_1_0()

        ' Any exception from a statement below is swallowed, and execution moves on to the next
        ' statement. Two cases follow. A SqlException raised because a table already exists lets a
        ' rerun on a partly upgraded database create only the missing tables. An
        ' InvalidOperationException raised because cnTpForms is closed makes every ExecuteNonQuery
        ' fail silently, including the final version write.
        On Error Resume Next

        ' First of the key/value tables. Each row holds one element for a CompanyID and FY, with
        ' the prior-year and current-year values in PYAmount and CYAmount and a footnote for each
        ' year. Amounts are nvarchar(max), so the database performs no numeric checks, and any
        ' parsing or totalling falls to the code that reads them. ReportType is a bit, so it can
        ' hold only 0, 1 or NULL. The table name contains spaces and a hyphen, which is why every
        ' identifier is written in square brackets.
        DBUpdatestring = "CREATE TABLE [dbo].[Compliance - ComplianceReportFormB](" & _
                      "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                      "	[CompanyID] [bigint] NULL," & _
                      "	[FY] [nvarchar](10) NULL," & _
                      "	[ElementName] [nvarchar](max) NULL," & _
                      "	[PYAmount] [nvarchar](max) NULL," & _
                      "	[CYAmount] [nvarchar](max) NULL," & _
                      "	[ReportType] [bit] NULL," & _
                      "	[FootNotesCY] [nvarchar](max) NULL," & _
                      "	[FootNotesPY] [nvarchar](max) NULL," & _
                      " CONSTRAINT [PK_ComplianceReportFormB] PRIMARY KEY CLUSTERED " & _
                      "(" & _
                      "	[ID] ASC" & _
                      ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                      ") ON [PRIMARY]"

        ' A fresh SqlCommand is built for every statement rather than reusing one with new
        ' CommandText. Each assignment replaces the reference held in DBUpdateCommand, and all of
        ' the commands share the single connection cnTpForms.
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        ' A CommandTimeout of 0 removes the time limit, so a slow DDL statement on a busy server
        ' is not cut off at the default 30 seconds. The trade-off is that a blocked statement
        ' waits indefinitely.
        DBUpdateCommand.CommandTimeout = 0
        ' ExecuteNonQuery is used because DDL returns no rows. Its return value is discarded; for
        ' a CREATE TABLE it is -1 rather than a row count, so success can only be confirmed by
        ' looking for the table afterwards.
        DBUpdateCommand.ExecuteNonQuery()

        ' Same column layout as the Form B table; only the table and constraint names differ.
        ' Primary-key constraint names are schema-level objects in their own right, so each must
        ' be unique. Reusing one, even on a different table, makes the CREATE fail, and under the
        ' error handler that table would silently not be created.
        DBUpdatestring = "CREATE TABLE [dbo].[Compliance - QuantitativeInformation](" & _
                        "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                        "	[CompanyID] [bigint] NULL," & _
                        "	[FY] [nvarchar](10) NULL," & _
                        "	[ElementName] [nvarchar](max) NULL," & _
                        "	[PYAmount] [nvarchar](max) NULL," & _
                        "	[CYAmount] [nvarchar](max) NULL," & _
                        "	[ReportType] [bit] NULL," & _
                        "	[FootNotesCY] [nvarchar](max) NULL," & _
                        "	[FootNotesPY] [nvarchar](max) NULL," & _
                        " CONSTRAINT [PK_ComplianceQuantitativeInformation] PRIMARY KEY CLUSTERED " & _
                        "(" & _
                        "	[ID] ASC" & _
                        ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                        ") ON [PRIMARY]"

        ' Same build-and-run sequence as above. If this table already exists, SQL Server raises an
        ' error here, the handler skips it, and the next CREATE is built over DBUpdatestring.
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Detail-style table: instead of one row per element, each row carries a product or
        ' activity group with one column per field. FY and YearDetail are nvarchar(10), so an
        ' 11-character value is rejected on insert with a truncation error rather than being cut
        ' short. The constraint name contains spaces and a hyphen, which is legal only because it
        ' is bracketed.
        DBUpdatestring = "CREATE TABLE [dbo].[Compliance - QuantitativeInformationDetails](" & _
                        "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                        "	[CompanyID] [bigint] NULL," & _
                        "	[FY] [nvarchar](10) NULL," & _
                        "	[YearDetail] [nvarchar](10) NULL," & _
                        "	[ReportType] [bit] NULL," & _
                        "	[NameOfProductOrActivityGroup] [nvarchar](max) NULL," & _
                        "	[ProductOrActivityGroupCode] [nvarchar](max) NULL," & _
                        "	[UnitOfMeasurementForProductOrActivityGroup] [nvarchar](max) NULL," & _
                        "	[QuantityProducedOfProductOrActivityGroup] [nvarchar](max) NULL," & _
                        "	[QuantitySoldOfProductOrActivityGroup] [nvarchar](max) NULL," & _
                        "	[NetOperationalRevenueOfProductOrActivityGroup] [nvarchar](max) NULL," & _
                        "	[WhetherProductOrActivityGroupCoveredUnderCostAudit] [nvarchar](max) NULL," & _
                        "	[OtherIncomesOfCompany] [nvarchar](max) NULL," & _
                        "	[TotalRevenueAsPerFinancialAccounts] [nvarchar](max) NULL," & _
                        " CONSTRAINT [PK_Compliance - QuantitativeInformationDetails] PRIMARY KEY CLUSTERED " & _
                        "(" & _
                        "	[ID] ASC" & _
                        ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                        ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        ' As with every CREATE here, editing the column list above has no effect on a database
        ' where the table already exists. The CREATE fails and is skipped, so changing the shape
        ' of an existing table needs a separate ALTER TABLE step.
        DBUpdateCommand.ExecuteNonQuery()

        ' Another key/value table with the same nine columns as the Form B table. It is keyed by
        ' its own identity ID, so nothing stops two rows with the same CompanyID, FY and
        ' ElementName.
        DBUpdatestring = "CREATE TABLE [dbo].[Compliance - ReconciliationStatement](" & _
                           "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                           "	[CompanyID] [bigint] NULL," & _
                           "	[FY] [nvarchar](10) NULL," & _
                           "	[ElementName] [nvarchar](max) NULL," & _
                           "	[PYAmount] [nvarchar](max) NULL," & _
                           "	[CYAmount] [nvarchar](max) NULL," & _
                           "	[ReportType] [bit] NULL," & _
                           "	[FootNotesCY] [nvarchar](max) NULL," & _
                           "	[FootNotesPY] [nvarchar](max) NULL," & _
                           " CONSTRAINT [PK_ReconciliationStatement] PRIMARY KEY CLUSTERED " & _
                           "(" & _
                           "	[ID] ASC" & _
                           ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                           ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Each row holds a name and an amount as free text, plus the CompanyID, FY, YearDetail and
        ' ReportType columns shared by the detail tables. Its constraint name ends in
        ' IncomesNotConsidered, and the next table's ends in IncomeNotConsidered. That single
        ' letter is what keeps the two constraint names distinct.
        DBUpdatestring = "CREATE TABLE [dbo].[Compliance - ReconciliationStatementDetailsofExpencesNotConsidered](" & _
                        "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                        "	[CompanyID] [bigint] NULL," & _
                        "	[FY] [nvarchar](10) NULL," & _
                        "	[YearDetail] [nvarchar](10) NULL," & _
                        "	[ReportType] [bit] NULL," & _
                        "	[NameOfIncomesNotConsideredInCostAccounts] [nvarchar](max) NULL," & _
                        "	[AmountOfIncomesNotConsideredInCostAccounts] [nvarchar](max) NULL," & _
                        " CONSTRAINT [PK_Compliance - ReconciliationStatementDetailsofIncomesNotConsidered] PRIMARY KEY CLUSTERED " & _
                        "(" & _
                        "	[ID] ASC" & _
                        ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                        ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        ' The result is again ignored. When this CREATE fails, the next one still runs with the
        ' same shared command field and connection.
        DBUpdateCommand.ExecuteNonQuery()

        ' Same columns as the preceding table; only the table name and constraint name differ.
        DBUpdatestring = "CREATE TABLE [dbo].[Compliance - ReconciliationStatementDetailsofIncomeNotConsidered](" & _
                       "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                       "	[CompanyID] [bigint] NULL," & _
                       "	[FY] [nvarchar](10) NULL," & _
                       "	[YearDetail] [nvarchar](10) NULL," & _
                       "	[ReportType] [bit] NULL," & _
                       "	[NameOfIncomesNotConsideredInCostAccounts] [nvarchar](max) NULL," & _
                       "	[AmountOfIncomesNotConsideredInCostAccounts] [nvarchar](max) NULL," & _
                       " CONSTRAINT [PK_Compliance - ReconciliationStatementDetailsofIncomeNotConsidered] PRIMARY KEY CLUSTERED " & _
                       "(" & _
                       "	[ID] ASC" & _
                       ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                       ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Three nullable columns with no ID and no primary key. Duplicate rows for the same
        ' CompanyID and FY are therefore accepted, and a single row can be updated or removed only
        ' by matching its values. FY here is nvarchar(max) rather than nvarchar(10), so SQL Server
        ' converts between the two types when this column is joined to FY in the other tables. The
        ' column may share the table's name because tables and columns are resolved in different
        ' scopes.
        DBUpdatestring = "CREATE TABLE [dbo].[ContextReference](" & _
                        "	[CompanyID] [bigint] NULL," & _
                        "	[FY] [nvarchar](max) NULL," & _
                        "	[ContextReference] [nvarchar](max) NULL" & _
                        ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        ' This table has no constraint clause, so the only reason this CREATE can fail is a name
        ' clash or a connection problem. Either is skipped like the others.
        DBUpdateCommand.ExecuteNonQuery()


        ' The Cost detail tables start here. In several of them FY and YearDetail are nchar(10),
        ' which is fixed length: a 7-character value is stored and read back with 3 trailing
        ' spaces. SQL Server ignores trailing spaces in = comparisons, so lookups against the
        ' nvarchar FY columns still match. The padded string that reaches .NET code, however, must
        ' be trimmed before it is compared or used as a key there. MemberName is an extra
        ' free-text column present in most Cost detail tables.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - AbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesDetails](" & _
                            "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                            "	[CompanyID] [bigint] NULL," & _
                            "	[FY] [nchar](10) NULL," & _
                            "	[YearDetail] [nchar](10) NULL," & _
                            "	[ReportType] [bit] NULL," & _
                            "	[NameOfProductOrActivityGroup] [nvarchar](max) NULL," & _
                            "	[ProductOrActivityGroupCode] [nvarchar](max) NULL," & _
                            "	[DescriptionOfIndustrySpecificElementsOfOperatingExpenses] [nvarchar](max) NULL," & _
                            "	[CostOfIndustrySpecificOperatingExpenses] [nvarchar](max) NULL," & _
                            "	[NotesToDetailsOfIndustrySpecificOperatingExpensesExplanatory] [nvarchar](max) NULL," & _
                            "	[MemberName] [nvarchar](max) NULL," & _
                            " CONSTRAINT [PK_AbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesDetailsFY12] PRIMARY KEY CLUSTERED " & _
                            "(" & _
                            "	[ID] ASC" & _
                            ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                            ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' One row per material line, with its description, nature, unit, quantity, rate and cost
        ' all stored as free text. A check that quantity times rate equals cost must parse the
        ' strings itself; for example, '10' and '2.5' must be parsed before 25 can be compared
        ' with CostOfMaterialsConsumed. The constraint name is bracketed because it contains
        ' spaces and hyphens.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - AbridgedCostStatementDetailsOfMaterialConsumed](" & _
                            "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                            "	[CompanyID] [bigint] NULL," & _
                            "	[FY] [nchar](10) NULL," & _
                            "	[YearDetail] [nchar](10) NULL," & _
                            "	[ReportType] [bit] NULL," & _
                            "	[NameOfProductOrActivityGroup] [nvarchar](max) NULL," & _
                            "	[ProductOrActivityGroupCode] [nvarchar](max) NULL," & _
                            "	[DescriptionOfMaterial] [nvarchar](max) NULL," & _
                            "	[NatureOfMaterialConsumed] [nvarchar](max) NULL," & _
                            "	[UnitOfMaterialConsumed] [nvarchar](max) NULL," & _
                            "	[QuantityOfMaterialConsumed] [nvarchar](max) NULL," & _
                            "	[RateOfMaterialConsumed] [nvarchar](max) NULL," & _
                            "	[CostOfMaterialsConsumed] [nvarchar](max) NULL," & _
                            "	[NotesToDetailsOfMaterialsConsumedExplanatory] [nvarchar](max) NULL," & _
                            "	[MemberName] [nvarchar](max) NULL," & _
                            " CONSTRAINT [PK_Cost - Abridged cost statement-Details of material consumed] PRIMARY KEY CLUSTERED " & _
                            "(" & _
                            "	[ID] ASC" & _
                            ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                            ") ON [PRIMARY]"

        ' Result discarded as elsewhere. The nchar(10) FY padding described above applies to this
        ' table as well.
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()


        ' Same shape as the material table minus the nature column: each row holds a description,
        ' unit, quantity, rate, cost and note for one utility, all as nvarchar(max).
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - AbridgedCostStatementDetailsOfUtilities](" & _
                            "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                            "	[CompanyID] [bigint] NULL," & _
                            "	[FY] [nchar](10) NULL," & _
                            "	[YearDetail] [nchar](10) NULL," & _
                            "	[ReportType] [bit] NULL," & _
                            "	[NameOfProductOrActivityGroup] [nvarchar](max) NULL," & _
                            "	[ProductOrActivityGroupCode] [nvarchar](max) NULL," & _
                            "	[DescriptionOfUtilitiesConsumed] [nvarchar](max) NULL," & _
                            "	[UnitOfUtilitiesConsumed] [nvarchar](max) NULL," & _
                            "	[QuantityOfUtilitiesConsumed] [nvarchar](max) NULL," & _
                            "	[RateOfUtilitiesConsumed] [nvarchar](max) NULL," & _
                            "	[CostOfUtilitiesConsumed] [nvarchar](max) NULL," & _
                            "	[NotesToUtilitiesExplanatory] [nvarchar](max) NULL," & _
                            "	[MemberName] [nvarchar](max) NULL," & _
                            " CONSTRAINT [PK_AbridgedCostStatementDetailsOfUtilities] PRIMARY KEY CLUSTERED " & _
                            "(" & _
                            "	[ID] ASC" & _
                            ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                            ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()


        ' The widest table here. For each product or activity group it holds quantity columns,
        ' then cost-element columns, then per-unit counterparts of most of those elements, all as
        ' nvarchar(max). There are no computed columns, so totals such as
        ' CostOfProductionOrOperations and the per-unit figures are stored exactly as supplied,
        ' and the database does not check them against their parts. Adding or renaming a column
        ' here changes only databases that do not have the table yet.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - AbridgedCostStatementOfProductOrActivityGroupDetails](" & _
                            "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                            "	[CompanyID] [bigint] NULL," & _
                            "	[FY] [nchar](10) NULL," & _
                            "	[YearDetail] [nchar](10) NULL," & _
                            "	[ReportType] [bit] NULL," & _
                            "	[NameOfProductOrActivityGroup] [nvarchar](max) NULL," & _
                            "	[ProductOrActivityGroupCode] [nvarchar](max) NULL," & _
                            "	[UnitOfMeasurementForProductOrActivityGroup] [nvarchar](max) NULL," & _
                            "	[ActualProductionQuantity] [nvarchar](max) NULL," & _
                            "	[FinishedGoodsPurchased] [nvarchar](max) NULL," & _
                            "	[ChangeInStockOfFinishedGoods] [nvarchar](max) NULL," & _
                            "	[SelfOrCaptiveConsumptionIncludingSamples] [nvarchar](max) NULL," & _
                            "	[OtherQuantitativeAdjustments] [nvarchar](max) NULL," & _
                            "	[StockAndOtherAdjustments] [nvarchar](max) NULL," & _
                            "	[SalesOfProductOrActivityGroup] [nvarchar](max) NULL," & _
                            "	[CostOfMaterialsConsumed] [nvarchar](max) NULL," & _
                            "	[CostOfProcessMaterialsOrChemicalsConsumed] [nvarchar](max) NULL," & _
                            "	[CostOfUtilitiesConsumed] [nvarchar](max) NULL," & _
                            "	[CostOfDirectEmployees] [nvarchar](max) NULL," & _
                            "	[CostOfDirectExpenses] [nvarchar](max) NULL," & _
                            "	[CostOfStoresAndSparesConsumed] [nvarchar](max) NULL," & _
                            "	[CostOfRepairsAndMaintenance] [nvarchar](max) NULL," & _
                            "	[CostOfQualityControl] [nvarchar](max) NULL," & _
                            "	[CostOfResearchAndDevelopment] [nvarchar](max) NULL," & _
                            "	[CostOfTechnicalKnowhowFeeOrRoyalty] [nvarchar](max) NULL," & _
                            "	[CostOfDepreciationOrAmortization] [nvarchar](max) NULL," & _
                            "	[CostOfOtherProductionOverheads] [nvarchar](max) NULL," & _
                            "	[CostOfIndustrySpecificOperatingExpenses] [nvarchar](max) NULL," & _
                            "	[InputsAndConversionCost] [nvarchar](max) NULL," & _
                            "	[CostOfIncreaseDecreaseInWorkInProgress] [nvarchar](max) NULL," & _
                            "	[CreditsForRecoveries] [nvarchar](max) NULL," & _
                            "	[CostOfPrimaryPacking] [nvarchar](max) NULL," & _
                            "	[CostOfProductionOrOperations] [nvarchar](max) NULL," & _
                            "	[CostOfFinishedGoodsPurchased] [nvarchar](max) NULL," & _
                            "	[CostOfProductionAndPurchases] [nvarchar](max) NULL," & _
                            "	[CostOfIncreaseDecreaseInFinishedGoods] [nvarchar](max) NULL," & _
                            "	[CostOfSelfOrCaptiveConsumption] [nvarchar](max) NULL," & _
                            "	[CostOfOtherAdjustments] [nvarchar](max) NULL," & _
                            "	[CostOfProductionOrOperationsOfGoodsOrServicesSold] [nvarchar](max) NULL," & _
                            "	[CostOfAdministrativeOverheads] [nvarchar](max) NULL," & _
                            "	[CostOfSecondaryPacking] [nvarchar](max) NULL," & _
                            "	[CostOfSellingAndDistributionOverheads] [nvarchar](max) NULL," & _
                            "	[CostOfInterestAndFinancingCharges] [nvarchar](max) NULL," & _
                            "	[CostOfSalesOfProductOrActivityGroup] [nvarchar](max) NULL," & _
                            "	[NetSalesRealizationOfProductOrActivityGroup] [nvarchar](max) NULL," & _
                            "	[AmountOfMarginAsPerCostAccounts] [nvarchar](max) NULL," & _
                            "	[CostPerUnitOfMaterialsConsumed] [nvarchar](max) NULL," & _
                            "	[CostPerUnitOfProcessMaterialsOrChemicalsConsumed] [nvarchar](max) NULL," & _
                            "	[CostPerUnitOfUtilitiesConsumed] [nvarchar](max) NULL," & _
                            "	[CostPerUnitOfDirectEmployees] [nvarchar](max) NULL," & _
                            "	[CostPerUnitOfDirectExpenses] [nvarchar](max) NULL," & _
                            "	[CostPerUnitOfStoresAndSparesConsumed] [nvarchar](max) NULL," & _
                            "	[CostPerUnitOfRepairsAndMaintenance] [nvarchar](max) NULL," & _
                            "	[CostPerUnitOfQualityControl] [nvarchar](max) NULL," & _
                            "	[CostPerUnitOfResearchAndDevelopment] [nvarchar](max) NULL," & _
                            "	[CostPerUnitOfTechnicalKnowhowFeeOrRoyalty] [nvarchar](max) NULL," & _
                            "	[CostPerUnitOfDepreciationOrAmortization] [nvarchar](max) NULL," & _
                            "	[CostPerUnitOfOtherProductionOverheads] [nvarchar](max) NULL," & _
                            "	[CostPerUnitOfIndustrySpecificOperatingExpenses] [nvarchar](max) NULL," & _
                            "	[CostPerUnitOfTotalInputsAndConversionCost] [nvarchar](max) NULL," & _
                            "	[CostPerUnitOfIncreaseDecreaseInWorkInProgress] [nvarchar](max) NULL," & _
                            "	[CostPerUnitOfCreditsForRecoveries] [nvarchar](max) NULL," & _
                            "	[CostPerUnitOfPrimaryPacking] [nvarchar](max) NULL," & _
                            "	[CostPerUnitOfProductionOrOperations] [nvarchar](max) NULL," & _
                            "	[CostPerUnitOfFinishedGoodsPurchased] [nvarchar](max) NULL," & _
                            "	[CostPerUnitOfProductionAndPurchases] [nvarchar](max) NULL," & _
                            "	[CostPerUnitOfStockAndOtherAdjustments] [nvarchar](max) NULL," & _
                            "	[PerUnitCostOfProductionOrOperationsOfGoodsOrServicesSold] [nvarchar](max) NULL," & _
                            "	[CostPerUnitOfAdministrativeOverheads] [nvarchar](max) NULL," & _
                            "	[CostPerUnitOfSecondaryPacking] [nvarchar](max) NULL," & _
                            "	[CostPerUnitOfSellingAndDistributionOverheads] [nvarchar](max) NULL," & _
                            "	[CostPerUnitOfInterestAndFinancingCharges] [nvarchar](max) NULL," & _
                            "	[PerUnitCostOfSalesOfProductOrActivityGroup] [nvarchar](max) NULL," & _
                            "	[PerUnitNetSalesRealizationOfProductOrActivityGroup] [nvarchar](max) NULL," & _
                            "	[PerUnitMarginAsPerCostAccountsOfProductOrActivityGroup] [nvarchar](max) NULL," & _
                            "	[NotesToAbridgedCostStatementOfProductOrActivityGroupExplanatory] [nvarchar](max) NULL," & _
                            "	[MemberName] [nvarchar](max) NULL," & _
                            " CONSTRAINT [PK_AbridgedCostStatementOfProductOrActivityGroupDetailsFY12] PRIMARY KEY CLUSTERED " & _
                            "(" & _
                            "	[ID] ASC" & _
                            ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                            ") ON [PRIMARY]"

        ' A typo in any one of the many column fragments above makes the whole CREATE fail.
        ' Because the error is resumed, the failure is silent and this table would simply be
        ' absent.
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()


        ' Key/value columns like its siblings, but with no PRIMARY KEY constraint. ID is still an
        ' IDENTITY, so ordinary inserts get increasing values starting at 1, but uniqueness is not
        ' enforced and the table is stored as a heap with no clustered index. Lookups by ID or by
        ' CompanyID and FY therefore scan the table.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - AccountingPolicy](" & _
                      "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                      "	[CompanyID] [bigint] NULL," & _
                      "	[FY] [nvarchar](10) NULL," & _
                      "	[ElementName] [nvarchar](max) NULL," & _
                      "	[PYAmount] [nvarchar](max) NULL," & _
                      "	[CYAmount] [nvarchar](max) NULL," & _
                      "	[ReportType] [bit] NULL," & _
                      "	[FootNotesCY] [nvarchar](max) NULL," & _
                      "	[FootNotesPY] [nvarchar](max) NULL" & _
                      ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Key/value table under the Cost prefix. The odd indentation of the "(" fragment is only
        ' in the VB source; the concatenated SQL text is unaffected.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - ComplianceGeneralInfo](" & _
                        "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                        "	[CompanyID] [bigint] NULL," & _
                        "	[FY] [nvarchar](10) NULL," & _
                        "	[ElementName] [nvarchar](max) NULL," & _
                        "	[PYAmount] [nvarchar](max) NULL," & _
                        "	[CYAmount] [nvarchar](max) NULL," & _
                        "	[ReportType] [bit] NULL," & _
                        "	[FootNotesCY] [nvarchar](max) NULL," & _
                        "	[FootNotesPY] [nvarchar](max) NULL," & _
                        " CONSTRAINT [PK_ComplianceGeneralInfo] PRIMARY KEY CLUSTERED " & _
                       "(" & _
                        "	[ID] ASC" & _
                        ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                        ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' A flat table with one wide row of cost-audit details, an IDENTITY ID and no primary key.
        ' Dates such as CostAuditOrderDate and counts such as the meetings-attended field are
        ' nvarchar(max), so no date or number format is enforced. Each of the two form SRN fields
        ' has a main column plus four Additional columns, so a row can hold at most five values
        ' per form; a sixth needs a new column.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - CostAuditReport](" & _
                        "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                        "	[CompanyID] [bigint] NULL," & _
                        "	[FY] [nvarchar](10) NULL," & _
                        "	[YearDetail] [nvarchar](10) NULL," & _
                        "	[ReportType] [bit] NULL," & _
                        "	[WhetherCostAuditorIsLeadAuditor] [nvarchar](max) NULL," & _
                        "	[CategoryOfCostAuditor] [nvarchar](max) NULL," & _
                        "	[FirmsRegistrationNumber] [nvarchar](max) NULL," & _
                        "	[NameOfCostAuditorOrCostAuditorsFirm] [nvarchar](max) NULL," & _
                        "	[PermanentAccountNumberOfCostAuditorOrCostAuditorsFirm] [nvarchar](max) NULL," & _
                        "	[AddressOfCostAuditorOrCostAuditorsFirm] [nvarchar](max) NULL," & _
                        "	[EmailIDOfCostAuditorOrCostAuditorsFirm] [nvarchar](max) NULL," & _
                        "	[MembershipNumberOfMemberSigningReport] [nvarchar](max) NULL," & _
                        "	[NameOfMemberSigningReport] [nvarchar](max) NULL," & _
                        "	[CostAuditOrderDate] [nvarchar](max) NULL," & _
                        "	[CostAuditOrderNumber] [nvarchar](max) NULL," & _
                        "	[NameOfProductOrIndustry] [nvarchar](max) NULL," & _
                        "	[SRNNumberOfForm23C] [nvarchar](max) NULL," & _
                        "	[SRNNumberOfForm23CAdditional1] [nvarchar](max) NULL," & _
                        "	[SRNNumberOfForm23CAdditional2] [nvarchar](max) NULL," & _
                        "	[SRNNumberOfForm23CAdditional3] [nvarchar](max) NULL," & _
                        "	[SRNNumberOfForm23CAdditional4] [nvarchar](max) NULL," & _
                        "	[SRNNumberOfForm23D] [nvarchar](max) NULL," & _
                        "	[SRNNumberOfForm23DAdditional1] [nvarchar](max) NULL," & _
                        "	[SRNNumberOfForm23DAdditional2] [nvarchar](max) NULL," & _
                        "	[SRNNumberOfForm23DAdditional3] [nvarchar](max) NULL," & _
                        "	[SRNNumberOfForm23DAdditional4] [nvarchar](max) NULL," & _
                        "	[NumberOfAuditCommitteeMeetingAttendedByCostAuditorDuringYear] [nvarchar](max) NULL," & _
                        "	[DateOfSigningCostAuditReportAndAnnexureByCostAuditor] [nvarchar](max) NULL," & _
                        "	[PlaceOfSigningCostAuditReportAndAnnexureByCostAuditor] [nvarchar](max) NULL," & _
                        "	[DisclosureOfCostAuditorsQualificationsOrAdverseRemarksInCostAuditorsReportAbstract] [nvarchar](max) NULL," & _
                        "	[DisclosureRelatingToAvailabilityOfInformationAndExplanationForPurposeOfCostAuditExplanatory] [nvarchar](max) NULL," & _
                        "	[DisclosureRelatingToMaintenanceOfCostRecordsAsPerApplicableCostAccountingRecordsRulesExplanatory] [nvarchar](max) NULL," & _
                        "	[DisclosureRelatingToAvailabilityOfCostRecordsOfBranchesNotVisitedExplanatory] [nvarchar](max) NULL," & _
                        "	[DisclosureRegardingAvailabilityOfInformationAsPerCompaniesAct1956Explanatory] [nvarchar](max) NULL," & _
                        "	[DisclosureRegardingConformityOfBooksAndRecordsWithCostAccountingStandardsAndGACAPExplanatory] [nvarchar](max) NULL," & _
                        "	[DisclosureRelatingToAdequacyOfInternalAuditOfCostRecordsExplanatory] [nvarchar](max) NULL," & _
                        "	[DisclosureRelatingToAvailabilityOfAuditedAndCertifiedCostStatementsAndSchedulesForEachUnitAndEachProductOrActivityExplanatory] [nvarchar](max) NULL," & _
                        "	[DisclosureRelatingToSubmissionOfPerformanceAppraisalReportExplanatory] [nvarchar](max) NULL," & _
                        "	[CostAuditorsObservationsOrSuggestionsExplanatory] [nvarchar](max) NULL," & _
                        "	[MemberName] [nvarchar](max) NULL" & _
                        ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        ' The result is ignored here too. The absence of a constraint clause on this table does
        ' not change how a failure is handled.
        DBUpdateCommand.ExecuteNonQuery()

        ' Key/value table. Its constraint name differs from the other key/value tables, which is
        ' what allows it to be created alongside them.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - FinancialPositionandRatioAnalysis](" & _
                        "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                        "	[CompanyID] [bigint] NULL," & _
                        "	[FY] [nvarchar](10) NULL," & _
                        "	[ElementName] [nvarchar](max) NULL," & _
                        "	[PYAmount] [nvarchar](max) NULL," & _
                        "	[CYAmount] [nvarchar](max) NULL," & _
                        "	[ReportType] [bit] NULL," & _
                        "	[FootNotesCY] [nvarchar](max) NULL," & _
                        "	[FootNotesPY] [nvarchar](max) NULL," & _
                        " CONSTRAINT [PK_FinancialPositionandRatioAnalysis] PRIMARY KEY CLUSTERED " & _
                        "(" & _
                        "	[ID] ASC" & _
                        ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                        ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Key/value table. The constraint is named PK_CostGeneralInfo, distinct from
        ' PK_ComplianceGeneralInfo above, so the two general-info tables can coexist.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - GeneralInfo](" & _
                        "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                        "	[CompanyID] [bigint] NULL," & _
                        "	[FY] [nvarchar](10) NULL," & _
                        "	[ElementName] [nvarchar](max) NULL," & _
                        "	[PYAmount] [nvarchar](max) NULL," & _
                        "	[CYAmount] [nvarchar](max) NULL," & _
                        "	[ReportType] [bit] NULL," & _
                        "	[FootNotesCY] [nvarchar](max) NULL," & _
                        "	[FootNotesPY] [nvarchar](max) NULL," & _
                        " CONSTRAINT [PK_CostGeneralInfo] PRIMARY KEY CLUSTERED " & _
                        "(" & _
                        "	[ID] ASC" & _
                        ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                        ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Ratio columns for each product group, all as free text. FY and YearDetail are
        ' nvarchar(50) here, five times the nvarchar(10) width used elsewhere, so a value longer
        ' than 10 characters fits here but fails when copied into the narrower FY columns.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - OperatingRatioAnalysisOfProductORActivityGroupDetails](" & _
                        "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                        "	[CompanyID] [bigint] NULL," & _
                        "	[FY] [nvarchar](50) NULL," & _
                        "	[YearDetail] [nvarchar](50) NULL," & _
                        "	[ReportType] [bit] NULL," & _
                        "	[NameOfProductOrActivityGroup] [nvarchar](max) NULL," & _
                        "	[ProductOrActivityGroupCode] [nvarchar](max) NULL," & _
                        "	[RatioOfMaterialsIncludingProcessMaterialsCost] [nvarchar](max) NULL," & _
                        "	[RatioOfUtilitiesCost] [nvarchar](max) NULL," & _
                        "	[RatioOfDirectEmployeesCost] [nvarchar](max) NULL," & _
                        "	[RatioOfDirectExpenses] [nvarchar](max) NULL," & _
                        "	[RatioOfStoresAndSparesConsumed] [nvarchar](max) NULL," & _
                        "	[RatioOfRepairsAndMaintenanceCost] [nvarchar](max) NULL," & _
                        "	[RatioOfDepreciationAndAmortizationCost] [nvarchar](max) NULL," & _
                        "	[RatioOfIndustrySpecificOperatingCost] [nvarchar](max) NULL," & _
                        "	[RatioOfPackingCost] [nvarchar](max) NULL," & _
                        "	[RatioOfOtherExpenses] [nvarchar](max) NULL," & _
                        "	[RatioOfStockAdjustments] [nvarchar](max) NULL," & _
                        "	[RatioOfProductionOverheads] [nvarchar](max) NULL," & _
                        "	[RatioOfFinishedGoodPurchased] [nvarchar](max) NULL," & _
                        "	[RatioOfAdministrativeOverheads] [nvarchar](max) NULL," & _
                        "	[RatioOfSellingAndDistributionOverheads] [nvarchar](max) NULL," & _
                        "	[RatioOfInterestAndFinancingCharges] [nvarchar](max) NULL," & _
                        "	[RatioOfOperatingExpenses] [nvarchar](max) NULL," & _
                        "	[NotesToOperatingRatioAnalysisExplanatory] [nvarchar](max) NULL," & _
                        "	[MemberName] [nvarchar](max) NULL," & _
                        " CONSTRAINT [PK_CostOperatingRatioAnalysisOfProductORActivityGroupDetails] PRIMARY KEY CLUSTERED " & _
                        "(" & _
                        "	[ID] ASC" & _
                        ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                        ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Key/value table with the same nine columns and an identity key. Which elements it holds
        ' is left entirely to the code that inserts into it.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - ProductOrActivityGroup](" & _
                              "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                              "	[CompanyID] [bigint] NULL," & _
                              "	[FY] [nvarchar](10) NULL," & _
                              "	[ElementName] [nvarchar](max) NULL," & _
                              "	[PYAmount] [nvarchar](max) NULL," & _
                              "	[CYAmount] [nvarchar](max) NULL," & _
                              "	[ReportType] [bit] NULL," & _
                              "	[FootNotesCY] [nvarchar](max) NULL," & _
                              "	[FootNotesPY] [nvarchar](max) NULL," & _
                              " CONSTRAINT [PK_ProductOrActivityGroup] PRIMARY KEY CLUSTERED " & _
                              "(" & _
                              "	[ID] ASC" & _
                              ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                              ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' The two fragments without a leading tab are still valid SQL, because the fragment before
        ' them ends with a comma. Concatenation yields "NULL,[Whether...", and the tabs in the
        ' other fragments are only cosmetic whitespace.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - ProductOrActivityGroupDetails](" & _
                        "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                        "	[CompanyID] [bigint] NULL," & _
                        "	[FY] [nvarchar](10) NULL," & _
                        "	[YearDetail] [nvarchar](10) NULL," & _
                        "	[ReportType] [bit] NULL," & _
            "[WhetherPreviousYearFiguresAreReported] [nvarchar](max) NULL," & _
                        "[DetailsForNotReportingPreviousYearFiguresExplanatory] [nvarchar](max) NULL," & _
                        "	[NameOfProductOrActivityGroup] [nvarchar](max) NULL," & _
                        "	[ProductOrActivityGroupCode] [nvarchar](max) NULL," & _
                        "	[FourDigitCETAChapterHeadingsIncludedInProductOrActivityGroup] [nvarchar](max) NULL," & _
                        "	[NetOperationalRevenueOfProductOrActivityGroup] [nvarchar](max) NULL," & _
                        "	[WhetherProductOrActivityGroupCoveredUnderCostAudit] [nvarchar](max) NULL," & _
                        " CONSTRAINT [PK_Cost - ProductOrActivityGroupDetails] PRIMARY KEY CLUSTERED " & _
                        "(" & _
                        "	[ID] ASC" & _
                        ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                        ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Key/value table whose FY is nvarchar(50) rather than nvarchar(10). The constraint name
        ' carries an FY12 suffix, which keeps it distinct from any other profit-reconciliation
        ' key.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - ProfitReconciliation](" & _
                       "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                       "	[CompanyID] [bigint] NULL," & _
                       "	[FY] [nvarchar](50) NULL," & _
                       "	[ElementName] [nvarchar](max) NULL," & _
                       "	[PYAmount] [nvarchar](max) NULL," & _
                       "	[CYAmount] [nvarchar](max) NULL," & _
                       "	[ReportType] [bit] NULL," & _
                       "	[FootNotesCY] [nvarchar](max) NULL," & _
                       "	[FootNotesPY] [nvarchar](max) NULL," & _
                       " CONSTRAINT [PK_ProfitReconciliationFY12] PRIMARY KEY CLUSTERED " & _
                       "(" & _
                       "	[ID] ASC" & _
                       ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                       ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Detail table of expense names and amounts with FY and YearDetail as nvarchar(50) and a
        ' MemberName column. Its incomes counterpart below uses nvarchar(10) and has no
        ' MemberName, so code that treats the two tables alike must allow for both differences.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - ProfitReconciliationDetailsOfExpensesNotConsideredDetails](" & _
                        "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                        "	[CompanyID] [bigint] NULL," & _
                        "	[FY] [nvarchar](50) NULL," & _
                        "	[YearDetail] [nvarchar](50) NULL," & _
                        "	[ReportType] [bit] NULL," & _
                        "	[NameOfExpensesNotConsideredInCostAccounts] [nvarchar](max) NULL," & _
                        "	[AmountOfExpensesnotConsideredInCostAccounts] [nvarchar](max) NULL," & _
                        "	[MemberName] [nvarchar](max) NULL," & _
                        " CONSTRAINT [PK_ProfitReconciliationDetailsOfExpensesNotConsideredDetailsFY12] PRIMARY KEY CLUSTERED " & _
                        "(" & _
                        "	[ID] ASC" & _
                        ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                        ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Incomes counterpart of the table above: a name and an amount per row, with FY and
        ' YearDetail as nvarchar(10).
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - ProfitReconciliationDetailsOfIncomesNotConsidered](" & _
                "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                "	[CompanyID] [bigint] NULL," & _
                "	[FY] [nvarchar](10) NULL," & _
                "	[YearDetail] [nvarchar](10) NULL," & _
                "	[ReportType] [bit] NULL," & _
                "	[NameOfIncomesNotConsideredInCostAccounts] [nvarchar](max) NULL," & _
                "	[AmountOfIncomesNotConsideredInCostAccounts] [nvarchar](max) NULL," & _
                " CONSTRAINT [PK_Cost - ProfitReconciliationDetailsOfIncomesNotConsidered] PRIMARY KEY CLUSTERED " & _
                "(" & _
                "	[ID] ASC" & _
                ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Quantitative table with nchar(10) FY and YearDetail, so values are read back
        ' space-padded. Capacity, production, purchase, adjustment and sales columns are all free
        ' text, and no relationship between them is enforced by the database.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - QuantitativeInformationofProductOrActivityGroupDetails](" & _
                       "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                       "	[CompanyID] [bigint] NULL," & _
                       "	[FY] [nchar](10) NULL," & _
                       "	[YearDetail] [nchar](10) NULL," & _
                       "	[ReportType] [bit] NULL," & _
                       "	[NameOfProductOrActivityGroup] [nvarchar](max) NULL," & _
                       "	[ProductOrActivityGroupCode] [nvarchar](max) NULL," & _
                       "	[UnitOfMeasurementForProductOrActivityGroup] [nvarchar](max) NULL," & _
                       "	[InstalledCapacityOnStartOfReportingPeriod] [nvarchar](max) NULL," & _
                       "	[CapacityEnhancedDuringReportingPeriod] [nvarchar](max) NULL," & _
                       "	[CapacityAvailableThroughLeasingArrangements] [nvarchar](max) NULL," & _
                       "	[CapacityAvailableThroughLoanLicenseOrThirdParties] [nvarchar](max) NULL," & _
                       "	[AvailableCapacityOfProductOrActivityGroup] [nvarchar](max) NULL," & _
                       "	[SelfManufacturedQuantity] [nvarchar](max) NULL," & _
                       "	[QuantityProducedUnderLeasingArrangements] [nvarchar](max) NULL," & _
                       "	[QuantityProducedOnLoanLicenseOrByThirdPartiesOnJobWork] [nvarchar](max) NULL," & _
                       "	[ActualProductionQuantity] [nvarchar](max) NULL," & _
                       "	[ProductionAsPerExciseRecords] [nvarchar](max) NULL," & _
                       "	[InHouseCapacityUtilization] [nvarchar](max) NULL," & _
                       "	[DomesticPurchaseOfFinishedGoods] [nvarchar](max) NULL," & _
                       "	[ImportsOfFinishedGoods] [nvarchar](max) NULL," & _
                       "	[FinishedGoodsPurchased] [nvarchar](max) NULL," & _
                       "	[ChangeInStockOfFinishedGoods] [nvarchar](max) NULL," & _
                       "	[SelfOrCaptiveConsumptionIncludingSamples] [nvarchar](max) NULL," & _
                       "	[OtherQuantitativeAdjustments] [nvarchar](max) NULL," & _
                       "	[StockAndOtherAdjustments] [nvarchar](max) NULL," & _
                       "	[AvailableQuantityForSaleOfProductOrActivityGroup] [nvarchar](max) NULL," & _
                       "	[DomesticSalesOfManufacturedProducts] [nvarchar](max) NULL," & _
                       "	[DomesticSalesOfTradedProducts] [nvarchar](max) NULL," & _
                       "	[ExportSaleOfManufacturedProducts] [nvarchar](max) NULL," & _
                       "	[ExportSaleOfTradedProducts] [nvarchar](max) NULL," & _
                       "	[SalesOfProductOrActivityGroup] [nvarchar](max) NULL," & _
                       "	[NotesToQuantitativeInformationForProductOrActivityGroupExplanatory] [nvarchar](max) NULL," & _
                       "	[MemberName] [nvarchar](max) NULL," & _
                       " CONSTRAINT [PK_CostQuantitativeInformationofProductOrActivityGroupDetails] PRIMARY KEY CLUSTERED " & _
                       "(" & _
                       "	[ID] ASC" & _
                       ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                       ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Indirect-tax reconciliation per row: payable, credit-utilised, paid and recovered
        ' amounts, all nvarchar(max). Figures such as DifferenceBetweenDutiesTaxesPaidAndRecovered
        ' are stored as supplied; the database does not derive them.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - ReconciliationOfIndirectTaxesDetails](" & _
                        "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                        "	[CompanyID] [bigint] NULL," & _
                        "	[FY] [nvarchar](50) NULL," & _
                        "	[YearDetail] [nvarchar](50) NULL," & _
                        "	[ReportType] [bit] NULL," & _
                        "	[ExciseDutyPayableForDomesticClearances] [nvarchar](max) NULL," & _
                        "	[ExciseDutyPayableForExportClearances] [nvarchar](max) NULL," & _
                        "	[ExciseDutyPayableOnStockTransfers] [nvarchar](max) NULL," & _
                        "	[ExciseDutyPayableOnOtherClearances] [nvarchar](max) NULL," & _
                        "	[ExciseDutyPayableByCompany] [nvarchar](max) NULL," & _
                        "	[ServiceTaxPayableByCompany] [nvarchar](max) NULL," & _
                        "	[ValueAddedTaxAndCentralSalesTaxPayableByCompany] [nvarchar](max) NULL," & _
                        "	[OtherStateTaxesPayableByCompany] [nvarchar](max) NULL," & _
                        "	[DutiesTaxesPayableByCompany] [nvarchar](max) NULL," & _
                        "	[InputCreditsUtilised] [nvarchar](max) NULL," & _
                        "	[CapitalGoodsCreditsUtilised] [nvarchar](max) NULL," & _
                        "	[InputServicesCreditsUtilised] [nvarchar](max) NULL," & _
                        "	[OtherCreditsUtilised] [nvarchar](max) NULL," & _
                        "	[CreditsUtilisedByCompany] [nvarchar](max) NULL," & _
                        "	[IndirectTaxesPaidThroughPLAOrCash] [nvarchar](max) NULL," & _
                        "	[DutiesTaxesPaidByCompany] [nvarchar](max) NULL," & _
                        "	[DutiesTaxesRecoveredByCompany] [nvarchar](max) NULL," & _
                        "	[DifferenceBetweenDutiesTaxesPaidAndRecovered] [nvarchar](max) NULL," & _
                        "	[InterestPenaltyFinesPaidByCompany] [nvarchar](max) NULL," & _
                        "	[NotesToReconciliationOfIndirectTaxesExplanatory] [nvarchar](max) NULL," & _
                        "	[MemberName] [nvarchar](max) NULL," & _
                        " CONSTRAINT [PK_ReconciliationOfIndirectTaxesDetailsFY12] PRIMARY KEY CLUSTERED " & _
                        "(" & _
                        "	[ID] ASC" & _
                        ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                        ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' The column order differs from the other detail tables: MemberName comes before
        ' ReportType, and YearDetail follows it. An INSERT that gives values without naming
        ' columns must follow this exact order, or values land in the wrong columns.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - RelatedPartyTransactions](" & _
                        "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                        "	[CompanyID] [bigint] NULL," & _
                        "	[FY] [nvarchar](10) NULL," & _
                        "	[MemberName] [nvarchar](max) NULL," & _
                        "	[ReportType] [bit] NULL," & _
                        "	[YearDetail] [nvarchar](10) NULL," & _
                        "	[NameOfRelatedParty] [nvarchar](max) NULL," & _
                        "	[CINOfRelatedParty] [nvarchar](max) NULL," & _
                        "	[PermanentAccountNumberOfRelatedParty] [nvarchar](max) NULL," & _
                        "	[IdentificationNumberOfForeignRelatedPartyInCountryOfIncorporationOrResidence] [nvarchar](max) NULL," & _
                        "	[NatureOfIssuingAuthorityInCountryOfIncorporationOrResidence] [nvarchar](max) NULL," & _
                        "	[CountryOfRelatedParty] [nvarchar](max) NULL," & _
                        "	[NatureOfRelatedPartyTransactionsDomain] [nvarchar](max) NULL," & _
                        "	[NameOfProductOrActivity] [nvarchar](max) NULL," & _
                        "	[ProductOrActivityEightDigitCode] [nvarchar](max) NULL," & _
                        "	[AggregateQuantityOfRelatedPartyTransaction] [nvarchar](max) NULL," & _
                        "	[AverageTransferPriceOfRelatedPartyTransaction] [nvarchar](max) NULL," & _
                        "	[AggregateAmountOfTransaction] [nvarchar](max) NULL," & _
                        "	[AverageNormalPriceOfRelatedPartyTransaction] [nvarchar](max) NULL," & _
                        "	[DifferenceBetweenAverageTransferPriceAndAverageNormalPrice] [nvarchar](max) NULL," & _
                        "	[BasisAdoptedToDetermineNormalPriceOfRelatedPartyTransaction] [nvarchar](max) NULL," & _
                        "	[DescriptionOfOtherBasisAdoptedToDetermineNormalPrice] [nvarchar](max) NULL," & _
                        "	[NotesToRelatedPartyTransactionExplanatory] [nvarchar](max) NULL," & _
                        " CONSTRAINT [PK_RelatedPartyTransactions] PRIMARY KEY CLUSTERED " & _
                        "(" & _
                        "	[ID] ASC" & _
                        ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                        ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Key/value table. Like every CREATE here, it fails and is skipped if a table of this name
        ' already exists when the statement runs.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - ValueAdditionandDistributionofEarnings](" & _
                        "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                        "	[CompanyID] [bigint] NULL," & _
                        "	[FY] [nvarchar](10) NULL," & _
                        "	[ElementName] [nvarchar](max) NULL," & _
                        "	[PYAmount] [nvarchar](max) NULL," & _
                        "	[CYAmount] [nvarchar](max) NULL," & _
                        "	[ReportType] [bit] NULL," & _
                        "	[FootNotesCY] [nvarchar](max) NULL," & _
                        "	[FootNotesPY] [nvarchar](max) NULL," & _
                        " CONSTRAINT [PK_ValueAdditionandDistributionofEarnings] PRIMARY KEY CLUSTERED " & _
                        "(" & _
                        "	[ID] ASC" & _
                        ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                        ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()


        DBUpdatestring = "CREATE TABLE [dbo].[Cost - ValueAdditionandDistributionofEarnings](" & _
                       "	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                       "	[CompanyID] [bigint] NULL," & _
                       "	[FY] [nvarchar](10) NULL," & _
                       "	[ElementName] [nvarchar](max) NULL," & _
                       "	[PYAmount] [nvarchar](max) NULL," & _
                       "	[CYAmount] [nvarchar](max) NULL," & _
                       "	[ReportType] [bit] NULL," & _
                       "	[FootNotesCY] [nvarchar](max) NULL," & _
                       "	[FootNotesPY] [nvarchar](max) NULL," & _
                       " CONSTRAINT [PK_ValueAdditionandDistributionofEarnings] PRIMARY KEY CLUSTERED " & _
                       "(" & _
                       "	[ID] ASC" & _
                       ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
                       ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Reference tables for taxonomy data start here. ID is a plain nullable bigint, not an
        ' IDENTITY, and there is no primary key, so the inserting code must supply IDs and nothing
        ' rejects a duplicate or NULL ID. Prefix is limited to 50 characters.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - Taxonomy-FY12](" & _
                        "	[ID] [bigint] NULL," & _
                        "	[Prefix] [nvarchar](50) NULL," & _
                        "	[ElementName] [nvarchar](max) NULL," & _
                        "	[Abstract] [nvarchar](max) NULL," & _
                        "	[DataType] [nvarchar](max) NULL," & _
                        "	[SubstitutionGroup] [nvarchar](max) NULL," & _
                        "	[BalanceType] [nvarchar](max) NULL," & _
                        "	[PeriodType] [nvarchar](max) NULL," & _
                        "	[Nillable] [nvarchar](max) NULL," & _
                        "	[Enumeration] [nvarchar](max) NULL" & _
                        ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Order is bracketed because ORDER is a reserved T-SQL keyword; it would not parse
        ' unbracketed, and every query on this table must bracket it too. The table name contains
        ' a space, so it needs brackets as well.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - Label DefinationFY12](" & _
                        "	[ID] [bigint] NULL," & _
                        "	[Prefix] [nvarchar](50) NULL," & _
                        "	[ElementName] [nvarchar](max) NULL," & _
                        "	[StandardLabel] [nvarchar](max) NULL," & _
                        "	[LabelRole] [nvarchar](max) NULL," & _
                        "	[Order] [nvarchar](max) NULL," & _
                        "	[Reference] [nvarchar](max) NULL" & _
                        ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Three text columns beside a caller-supplied nullable ID, with no key, so duplicate rows
        ' are accepted.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - ElementNameWithSchedule](" & _
                        "	[ID] [bigint] NULL," & _
                        "	[ElementName] [nvarchar](max) NULL," & _
                        "	[ScheduleName] [nvarchar](max) NULL," & _
                        "	[ScheduleLabel] [nvarchar](max) NULL" & _
                        ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Prefix here is nvarchar(10), while the taxonomy table above allows 50. A prefix of 11 to
        ' 50 characters therefore fits there but is rejected on insert here. Column names also
        ' differ from the taxonomy table (Balance and Enumerations versus BalanceType and
        ' Enumeration), so shared code must map them separately.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - BusinessRuleFY12](" & _
                         "	[ID] [bigint] NULL," & _
                         "	[Prefix] [nvarchar](10) NULL," & _
                         "	[ElementName] [nvarchar](max) NULL," & _
                         "	[Abstract] [nvarchar](max) NULL," & _
                         "	[DataType] [nvarchar](max) NULL," & _
                         "	[Balance] [nvarchar](max) NULL," & _
                         "	[PeriodType] [nvarchar](max) NULL," & _
                         "	[SubstitutionGroup] [nvarchar](max) NULL," & _
                         "	[Nillable] [nvarchar](max) NULL," & _
                         "	[Enumerations] [nvarchar](max) NULL," & _
                         "	[BusinessRule] [nvarchar](max) NULL" & _
                         ") ON [PRIMARY]"

        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' DELETE without a WHERE clears every row, so once the following INSERT succeeds the table
        ' holds exactly one version row. Both statements are sent as a single batch and run in
        ' order. They are not wrapped in a transaction, so if the INSERT fails after the DELETE
        ' succeeds, the table is left empty.
        DBUpdatestring = "Delete From [DatabaseVersion] "
        ' The INSERT names no columns, so values map by position to the DatabaseVersion column
        ' order: the text '12.1.0', then 12 and 1, which match the first two parts of that text,
        ' then a label string. If the table's column count differs from these four values, the
        ' INSERT fails. vbNewLine only separates the two statements inside the batch.
        DBUpdatestring &= vbNewLine & "Insert Into [DatabaseVersion] Values ('12.1.0',12,1,'TaxPro XBRL')"
        ' This step runs after every CREATE. Because errors are resumed, it is reached even when
        ' some CREATEs failed, so the recorded version reads 12.1.0 regardless of which tables
        ' actually exist.
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        ' After this call the Sub ends. With errors resumed throughout, returning normally does
        ' not mean that any of the statements above succeeded.
        DBUpdateCommand.ExecuteNonQuery()

    End Sub

#End Region

End Module
