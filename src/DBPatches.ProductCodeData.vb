Option Explicit On
Imports System.Data.SqlClient
Partial Module DBPatches
    ''' <summary>
    ''' Rebuilds the product and activity group reference table from scratch. It drops the table,
    ''' recreates it, then loads a fixed list of 267 rows with IDs 1 to 267 in the order written. It
    ''' reuses DBUpdatestring and DBUpdateCommand, which are declared outside this routine, so their
    ''' earlier contents are overwritten. cnTpForms must already be open, or ExecuteNonQuery fails
    ''' and the error is swallowed.
    ''' </summary>
    Sub ProductCodeData()
        ' Every failing statement is skipped and execution carries on with the next line, so no
        ' exception ever reaches the caller. On a database where the table does not exist yet, the
        ' DROP fails and the routine simply falls through to the CREATE. A failure of the
        ' CREATE-and-INSERT batch likewise ends the routine silently, so check the table itself
        ' when the outcome matters. VB does not allow a method to contain both On Error and a Try
        ' statement, so error handling here cannot be moved to Try...Catch piecemeal.
        On Error Resume Next
        ' The table name contains spaces and a hyphen, so it must stay in square brackets
        ' everywhere it appears. Dropping first means existing rows are replaced rather than
        ' merged. Anything added to the table by other means is lost, and each run leaves the same
        ' 267 rows.
        DBUpdatestring = "Drop Table [dbo].[Cost - ProductOrActivityGroupFindAnnexure]"
        ' Runs the DROP as a batch of its own. A DROP that fails on first use is then kept apart
        ' from the later CREATE-and-INSERT batch, which is sent separately.
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        ' A CommandTimeout of 0 means no time limit. If another session holds a lock on the table,
        ' the DROP waits instead of timing out.
        DBUpdateCommand.CommandTimeout = 0
        ' When the table is absent this throws, and the resumed execution continues at the CREATE
        ' below.
        DBUpdateCommand.ExecuteNonQuery()

        ' The table has no primary key, no unique constraint and no IDENTITY, and every column
        ' allows NULL. Duplicate IDs or GroupCodes would therefore be accepted, and the INSERTs
        ' must supply ID explicitly. GroupCode is stored as text, so it compares and sorts as a
        ' string, and any leading zeros survive. The vbTab pieces only lay out the SQL text. ON
        ' [PRIMARY] places the table in the PRIMARY filegroup.
        DBUpdatestring = "CREATE TABLE [dbo].[Cost - ProductOrActivityGroupFindAnnexure](" &
        vbTab & "[ID] [bigint] NULL," &
        vbTab & "[GroupCode] [nvarchar](max) NULL," &
        vbTab & "[NameOfProduct] [nvarchar](max) NULL," &
        vbTab & "[CETA] [nvarchar](max) NULL" &
        ") ON [PRIMARY]"
        ' Each INSERT is appended after a vbNewLine, which puts every statement on its own line.
        ' No semicolons are used between them. The column list is named in every INSERT, so the
        ' values stay matched to columns by name, not by their order in the CREATE.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (1, N'1001', N'Livestock', N'0101 to 0106')"
        ' CETA is free text, not a number. A group can list several pieces separated by "; ". Here
        ' there are three pieces: '0201 to 0210', '0410' and '1601 to 1603'. Code that parses this
        ' column must handle a single heading, a "first to last" range, and mixtures of both.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (2, N'1002', N'Meat and Meat Products', N'0201 to 0210; 0410; 1601 to 1603')"
        ' Read inclusively, '0301 to 0307' spans 7 headings (307 − 301 + 1) and '1604 to 1605'
        ' spans 2, so expanding this CETA gives 9 headings. 1604 to 1605 continues straight after
        ' the 1601 to 1603 of ID 2, so one unbroken run of headings is split between two groups.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (3, N'1003', N'Marine Products', N'0301 to 0307; 1604 to 1605')"
        ' Headings 0401 to 0410 are spread over four rows: 0401 to 0406 here, 0407 to 0408 in ID
        ' 5, 409 in ID 6, and 0410 inside ID 2. A parser has to gather all four to cover that run.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (4, N'1004', N'Milk and Milk Products', N'0401 to 0406')"
        ' A two-heading range. Expanded inclusively, 0407 to 0408 gives exactly 2 values, so a
        ' parser must not treat "first to last" as excluding the last heading.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (5, N'1005', N'Poultry and Related Products', N'0407 to 0408')"
        ' This CETA is the three-character text '409', written without a leading zero. A consumer
        ' that compares headings as strings sees it as different from '0409'. Parsing to an
        ' integer gives 409 either way, which is why numeric comparison is the more forgiving
        ' choice for this column.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (6, N'1006', N'Bee Products', N'409')"
        ' A single group can combine headings from far-apart parts of the list, here 0501 and 6703
        ' to 6704. A group's range is therefore not one contiguous span.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (7, N'1007', N'Human Hair and Related Products', N'0501; 6703 to 6704')"
        ' Three pieces: one single heading and two ranges, 1 + 5 + 2 = 8 headings. No row lists
        ' 0503 or 0509, so a heading-to-group lookup for either one finds no group.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (8, N'1008', N'Products of Animal Origin', N'0502; 0504 to 0508; 0510 to 0511')"
        ' A single range of 4 headings, 0601 to 0604. Nothing else in the table falls in the 06xx
        ' headings.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (9, N'1009', N'Plants, Trees and Flowers', N'0601 to 0604')"
        ' Inclusively 0701 to 0714 is 14 headings. Its leading zero is kept because CETA is
        ' nvarchar, not a number.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (10, N'1010', N'Vegetables', N'0701 to 0714')"
        ' Also 14 headings, 0801 to 0814. Its shape matches ID 10, one range with no extra pieces.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (11, N'1011', N'Fruits and Nuts', N'0801 to 0814')"
        ' CETA is the three-character text '901', with no leading zero, like '409' in ID 6. The
        ' parenthesised six-digit number is part of NameOfProduct only, so code that reads
        ' headings from CETA never sees it.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (12, N'1012', N'Coffee and Coffee Products (incl. 210111)', N'901')"
        ' Same layout as ID 12: a three-character CETA '902', with an extra number kept inside the
        ' name text rather than in CETA.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (13, N'1013', N'Tea and Tea Products (incl. 210120)', N'902')"
        ' This range keeps its leading zero ('0903'), while the two rows above store 901 and 902
        ' without one. Headings in the same 09xx span therefore come in two text widths, 8
        ' headings here against one each above.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (14, N'1014', N'Spices - processed or unprocessed', N'0903 to 0910')"
        ' The rows' text is stored exactly as written here. The file does not validate or
        ' normalise the CETA values.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (15, N'1015', N'Cereals, Flour and Product of Cereals', N'1001 to 1008; 1101 to 1109')"
        ' Oil-seed headings 1201 to 1208 (8 values). ID 17 continues straight on from 1209, so
        ' together the two rows cover 1201 to 1214 with no gap.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (16, N'1016', N'Oil Seeds and Products of Oil Seeds', N'1201 to 1208')"
        ' 1209 to 1214 is 6 headings and picks up exactly where ID 16 stops. A heading can only
        ' belong to one of the two rows.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (17, N'1017', N'Other Seeds and Plants', N'1209 to 1214')"
        ' This row mixes a range with two single headings: 2 + 1 + 1 = 4 values. 1402 and 1403 lie
        ' between the singles but appear in no row.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (18, N'1018', N'Vegetable Saps or Products', N'1301 to 1302; 1401; 1404')"
        ' Inclusively 18 + 3 = 21 headings. 1519 is skipped here and is listed by no other row, so
        ' it maps to no group.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (19, N'1019', N'Animal or Vegetable Fats and Oils', N'1501 to 1518; 1520 to 1522')"
        ' A two-heading range. 1703 comes next in its own row (ID 21), and 1704 is in ID 22.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (20, N'1020', N'Sugar and Sugar Products', N'1701 to 1702')"
        ' A bare single heading with no "to". Split on "; ", it yields one piece, and that piece
        ' is already a complete heading.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (21, N'1021', N'Molasses', N'1703')"
        ' Two single headings from different chapters. 1806 sits just after the 1801 to 1805 range
        ' of ID 23, so neighbouring headings fall into different groups.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (22, N'1022', N'Sugar Confectionery or Chocolates', N'1704; 1806')"
        ' 1801 to 1805 is 5 headings. 1806, which would follow, belongs to ID 22 instead.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (23, N'1023', N'Cocoa Products', N'1801 to 1805')"
        ' Four pieces: 5 + 9 + 6 + 1 = 21 headings from four different chapters. 2501 stands alone
        ' at the end, while the next 25xx headings start at 2502 in ID 32.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (24, N'1024', N'Prepared Food Products', N'1901 to 1905; 2001 to 2009; 2101 to 2106; 2501')"
        ' A two-heading range. 2203 onwards goes to ID 26.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (25, N'1025', N'Mineral Water and Aerated Drinks', N'2201 to 2202')"
        ' 2203 to 2206 (4) plus 2208 (1) gives 5 headings. The 2207 between them belongs to ID 27,
        ' so this group's headings straddle another group's.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (26, N'1026', N'Alcoholic Beverages', N'2203 to 2206; 2208')"
        ' The single heading skipped by ID 26. Each of 2201 to 2209 is assigned across IDs 25 to
        ' 28.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (27, N'1027', N'Ethyl Alcohol and other Spirits', N'2207')"
        ' The last of the 22xx headings, in a row of its own.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (28, N'1028', N'Vinegar', N'2209')"
        ' 2301 to 2309 is 9 headings, a single range with no extra pieces.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (29, N'1029', N'Food Residues or Prepared Animal Feed', N'2301 to 2309')"
        ' Two single headings, 2401 and 2403, not joined by "to". The 2402 between them is in ID
        ' 31, so writing '2401 to 2403' here would wrongly claim it.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (30, N'1030', N'Unmanufactured and Manufactured Tobacco', N'2401; 2403')"
        ' Holds the heading left out of ID 30. This is the last row in the 1xxx GroupCode block.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (31, N'1031', N'Tobacco Products', N'2402')"
        ' First row with a 2xxx GroupCode. IDs keep counting across blocks, so ID and code are
        ' independent: ID 31 is code 1031, while ID 32 is code 2001. GroupCode cannot be computed
        ' from ID.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (32, N'2001', N'Mineral Products', N'2502 to 2522; 2524 to 2526; 2528 to 2530; 2601 to 2621')"
        ' Cement's 2523 is exactly the heading skipped between '2502 to 2522' and '2524 to 2526'
        ' in ID 32, so the two rows mesh without overlap.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (33, N'2002', N'Cement', N'2523')"
        ' 2701 to 2708 is 8 headings. IDs 35 to 39 then take 2709, 2710, 2711, 2712 to 2715 and
        ' 2716, which cover the rest of the 27xx headings used here.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (34, N'2003', N'Mineral Fuels (other than Petroleum)', N'2701 to 2708')"
        ' A single-heading row. It is adjacent to ID 34's range but is kept as a separate group.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (35, N'2004', N'Petroleum Oils - Crude', N'2709')"
        ' One heading, 2710, in its own group between crude (2709) and gases (2711).
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (36, N'2005', N'Petroleum Oils - Refined', N'2710')"
        ' Single heading 2711. ID 38 resumes with a range at 2712.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (37, N'2006', N'Petroleum Gases and other Gaseous Hydrocarbons', N'2711')"
        ' 2712 to 2715 is 4 headings, closing the gap between the single-heading rows 35 to 37 and
        ' 39.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (38, N'2007', N'Other Petroleum Products', N'2712 to 2715')"
        ' Single heading 2716, the last of the 27xx values used in the table.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (39, N'2008', N'Electrical Energy', N'2716')"
        ' 2801 to 2805 (5 headings). ID 41 continues from 2806.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (40, N'2009', N'Chemical Elements', N'2801 to 2805')"
        ' Inclusively 32 + 12 + 2 = 46 headings. 2838 and 2851 are skipped and appear in no row,
        ' so they resolve to no group.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (41, N'2010', N'Inorganic Chemicals and their Derivatives', N'2806 to 2837; 2839 to 2850; 2852 to 2853')"
        ' 2901 to 2942 is 42 headings. ID 43 lists the identical text, so a GroupCode is needed to
        ' tell the two groups apart.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (42, N'2011', N'Organic Chemicals and their Derivatives (excluding Bulk Drugs)', N'2901 to 2942')"
        ' This row has the same heading range as the row above, so one heading can map to two
        ' groups. Code that looks a group up by the CETA text cannot expect a single match.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (43, N'2012', N'Bulk Drugs', N'2901 to 2942')"
        ' The name contains "Starches,Glues" with no space after the comma. Name matching has to
        ' use the text exactly as stored. The CETA is 7 headings, 3501 to 3507.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (44, N'2013', N'Albuminoidal Substances, Starches,Glues and Enzymes', N'3501 to 3507')"
        ' 7 + 17 = 24 headings. The skipped 3808 is the single heading of ID 65, so this group's
        ' headings surround another group's.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (45, N'2014', N'Miscellaneous Chemical Products', N'3801 to 3807; 3809 to 3825')"
        ' GroupCode 2015 follows 2014, yet its 30xx headings are lower than ID 45's 38xx. The
        ' table is ordered by ID and GroupCode, not by heading, so a sort on CETA gives a
        ' different order.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (46, N'2015', N'Pharmaceutical Products', N'3001 to 3006')"
        ' One heading per row for 3101 to 3105 across IDs 47 to 51. A heading-to-group lookup in
        ' this span always returns exactly one group.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (47, N'2016', N'Animal or Vegetable Fertilizers', N'3101')"
        ' The name is stored as "-Nitrogenous", with no space after the hyphen, unlike " -
        ' Phosphatic" in the next row. Exact-name lookups must follow each row's own spacing.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (48, N'2017', N'Mineral or Chemical Fertilizers -Nitrogenous', N'3102')"
        ' Single heading 3103. The name uses " - " around the hyphen, unlike ID 48.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (49, N'2018', N'Mineral or Chemical Fertilizers - Phosphatic', N'3103')"
        ' Single heading 3104, in the same one-heading pattern as IDs 47 to 51.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (50, N'2019', N'Mineral or Chemical Fertilizers - Potassic', N'3104')"
        ' Single heading 3105. The name again has no space after the hyphen, like ID 48.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (51, N'2020', N'Mineral or Chemical Fertilizers -Others', N'3105')"
        ' 3201 to 3202, two headings. 3203 onwards is taken by ID 53.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (52, N'2021', N'Tanning Substances', N'3201 to 3202')"
        ' 3203 to 3207 (5) plus 3212 (1) gives 6 headings. 3208 to 3211 between them belong to ID
        ' 54.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (53, N'2022', N'Colours, Dyes and Pigments', N'3203 to 3207; 3212')"
        ' Fills the 3208 to 3211 gap left by ID 53, with 4 headings.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (54, N'2023', N'Paints and Varnishes', N'3208 to 3211')"
        ' Two singles, 3213 and 3215. 3214 is taken by ID 56, so this is not the range '3213 to
        ' 3215'.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (55, N'2024', N'Inks and Colours', N'3213; 3215')"
        ' The single heading left out of ID 55.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (56, N'2025', N'Plasters and Fillers', N'3214')"
        ' 3301 to 3302. ID 58 continues the 33xx headings from 3303.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (57, N'2026', N'Essential Oils', N'3301 to 3302')"
        ' 5 + 1 + 2 = 8 headings. 8212 sits in the gap of ID 121's '8201 to 8211; 8213 to 8215',
        ' and 9615 to 9616 sits in the gap between ID 156's '9613 to 9614' and '9617 to 9618'.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (58, N'2027', N'Personal Care Products', N'3303 to 3307; 8212; 9615 to 9616')"
        ' 3401 to 3402, two headings. The rest of 34xx is split between IDs 60 and 61.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (59, N'2028', N'Soaps, Detergents and Cleaning Agents', N'3401 to 3402')"
        ' A single heading, 3403, between ID 59's range and ID 61's.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (60, N'2029', N'Lubricating Preparations', N'3403')"
        ' 3404 to 3407 is 4 headings, which completes 3401 to 3407 across IDs 59 to 61.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (61, N'2030', N'Waxes and Wax Products', N'3404 to 3407')"
        ' 3601 to 3603 (3). ID 63 continues with 3604 to 3606.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (62, N'2031', N'Explosives', N'3601 to 3603')"
        ' 3604 to 3606 (3), so together with ID 62 the 36xx headings 3601 to 3606 are covered once
        ' each.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (63, N'2032', N'Fireworks, Matches and Combustible Materials', N'3604 to 3606')"
        ' 3701 to 3707, 7 headings, a single range.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (64, N'2033', N'Photographic and Cinematographic Goods', N'3701 to 3707')"
        ' The single heading 3808 is the gap in ID 45's ranges. This is why ID 45 is written as
        ' two pieces.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (65, N'2034', N'Insecticides', N'3808')"
        ' 3901 to 3915 is 15 headings. ID 67 continues from 3916.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (66, N'2035', N'Chemicals - Plastics and Polymers', N'3901 to 3915')"
        ' 3916 to 3926 is 11 headings. With ID 66 this covers 3901 to 3926 with the split at
        ' 3915/3916.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (67, N'2036', N'Articles of Plastics and Polymers', N'3916 to 3926')"
        ' 10 + 4 = 14 headings. The skipped 4011 to 4013 form ID 69.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (68, N'2037', N'Rubber and Rubber Products', N'4001 to 4010; 4014 to 4017')"
        ' The 3 headings skipped by ID 68. This is the last row of the 2xxx GroupCode block.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (69, N'2038', N'Rubber Tyres and Tubes', N'4011 to 4013')"
        ' First row with a 3xxx GroupCode. ID 70 maps to code 3001.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (70, N'3001', N'Raw Hides, Skins and Leather', N'4101 to 4107; 4112 to 4115')"
        ' 3 + 2 = 5 headings. 4204 lies between the two pieces and is listed by no row, just as
        ' 4108 to 4111 are left out between the two ranges of ID 70.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (71, N'3002', N'Leather Products', N'4201 to 4203; 4205 to 4206')"
        ' 4301 to 4304 (4 headings) in a single range.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (72, N'3003', N'Furskins and Fur Products', N'4301 to 4304')"
        ' 4401 to 4421 is 21 headings in one range.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (73, N'3004', N'Wood and Wood Products', N'4401 to 4421')"
        ' 4501 to 4504, 4 headings.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (74, N'3005', N'Cork and Cork Products', N'4501 to 4504')"
        ' 4601 to 4602, two headings. The name keeps "materials" in lower case, as stored.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (75, N'3006', N'Straw and Plaiting materials', N'4601 to 4602')"
        ' 4701 to 4707 is 7 headings.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (76, N'3007', N'Pulp of Wood and other substances', N'4701 to 4707')"
        ' A single heading, 4801. ID 78 resumes at 4802.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (77, N'3008', N'Newsprint', N'4801')"
        ' 4802 to 4813 is 12 headings, starting right after ID 77's single heading.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (78, N'3009', N'Paper and Paperboard', N'4802 to 4813')"
        ' 1 + 8 = 9 headings. 4815 is skipped and appears in no row.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (79, N'3010', N'Articles of Paper and Paperboard', N'4814; 4816 to 4823')"
        ' 4901 to 4911 is 11 headings.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (80, N'3011', N'Printing and Publishing', N'4901 to 4911')"
        ' The silk rows split 5001 to 5007 three ways: 5001 to 5003 here, 5004 to 5006 in ID 82,
        ' and 5007 in ID 83.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (81, N'3012', N'Silk', N'5001 to 5003')"
        ' Continues ID 81's run with 3 headings, 5004 to 5006.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (82, N'3013', N'Silk Yarn', N'5004 to 5006')"
        ' A single heading, 5007, which closes the silk run.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (83, N'3014', N'Silk Fabrics', N'5007')"
        ' The wool rows split 5101 to 5113 three ways: 5 headings here, 5 in ID 85 and 3 in ID 86.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (84, N'3015', N'Wool', N'5101 to 5105')"
        ' 5106 to 5110 (5), picking up right after ID 84.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (85, N'3016', N'Wool Yarn', N'5106 to 5110')"
        ' 5111 to 5113 (3), which ends the wool run.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (86, N'3017', N'Wool Fabrics', N'5111 to 5113')"
        ' 5201 to 5203, 3 headings. 5204 goes to ID 88.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (87, N'3018', N'Cotton', N'5201 to 5203')"
        ' Two singles from different chapters. 5401 is just below ID 93's '5402 to 5406', so
        ' neighbouring headings fall into different groups.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (88, N'3019', N'Sewing Thread', N'5204; 5401')"
        ' 5205 to 5207 (3), resuming after the 5204 taken by ID 88.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (89, N'3020', N'Cotton Yarn', N'5205 to 5207')"
        ' 5208 to 5212 (5), ending the cotton headings used here.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (90, N'3021', N'Cotton Fabrics', N'5208 to 5212')"
        ' 3 + 4 = 7 headings. 5304 is skipped and appears in no row.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (91, N'3022', N'Other Textile Yarns or Fibers', N'5301 to 5303; 5305 to 5308')"
        ' 5309 to 5311 (3), continuing straight after ID 91's second range.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (92, N'3023', N'Other Textile Fabrics', N'5309 to 5311')"
        ' 5 + 11 + 9 = 25 headings over three chapters.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (93, N'3024', N'Synthetic Yarns or Fibers', N'5402 to 5406; 5501 to 5511; 5601 to 5609')"
        ' 2 + 5 = 7 headings that interleave with ID 93. 5406 is ID 93's and 5407 is here, while
        ' 5511 is ID 93's and 5512 is here.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (94, N'3025', N'Synthetic Fabrics', N'5407 to 5408; 5512 to 5516')"
        ' 5701 to 5705 (5 headings), a single range.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (95, N'3026', N'Carpets and textile floor coverings', N'5701 to 5705')"
        ' 11 + 11 + 1 + 6 = 29 headings. 6302 to 6304, between 6301 and 6305, belong to ID 99.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (96, N'3027', N'Other Textile Fabrics or Products', N'5801 to 5811; 5901 to 5911; 6301; 6305 to 6310')"
        ' 6001 to 6006, 6 headings.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (97, N'3028', N'Knitted or Crocheted Fabrics', N'6001 to 6006')"
        ' Two equal ranges of 17 headings each, 34 in all.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (98, N'3029', N'Apparel and Clothing', N'6101 to 6117; 6201 to 6217')"
        ' The 3 headings skipped inside ID 96's 63xx pieces.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (99, N'3030', N'Furnishings', N'6302 to 6304')"
        ' 6401 to 6406, 6 headings.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (100, N'3031', N'Footwear and Parts thereof', N'6401 to 6406')"
        ' 2 + 4 = 6 headings. 6503 is skipped and listed by no row.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (101, N'3032', N'Headgear and Parts thereof', N'6501 to 6502; 6504 to 6507')"
        ' 6601 to 6603, 3 headings.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (102, N'3033', N'Umbrellas, Sticks etc.', N'6601 to 6603')"
        ' 6701 to 6704 are shared among three groups: 6701 here, 6702 in ID 104, and 6703 to 6704
        ' in ID 7.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (103, N'3034', N'Articles of Skins and other parts of birds', N'6701')"
        ' A single heading, 6702, between ID 103 and the range in ID 7.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (104, N'3035', N'Artificial Flowers and Fruits', N'6702')"
        ' 6801 to 6815 is 15 headings.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (105, N'3036', N'Articles of Stones, Plaster, Cement, Asbestos and Mica', N'6801 to 6815')"
        ' 6901 to 6914 is 14 headings.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (106, N'3037', N'Ceramic Products', N'6901 to 6914')"
        ' 11 + 8 = 19 headings. 7012 is skipped and appears in no row.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (107, N'3038', N'Glass and Glass Products', N'7001 to 7011; 7013 to 7020')"
        ' 7101 to 7118 is 18 headings. This is the last row of the 3xxx GroupCode block.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (108, N'3039', N'Pearls, Diamonds, Stones and Jewellery Articles', N'7101 to 7118')"
        ' First row with a 4xxx GroupCode. ID 109 maps to code 4001.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (109, N'4001', N'Primary Ferrous Materials', N'7201 to 7205')"
        ' IDs 109 to 112 cover 7201 to 7229 with no gaps or overlaps: 5 + 12 + 6 + 6 = 29
        ' headings. This row holds 12 of them.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (110, N'4002', N'Iron and Non-Alloy Steel', N'7206 to 7217')"
        ' 7218 to 7223 (6), starting right after ID 110.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (111, N'4003', N'Stainless Steel', N'7218 to 7223')"
        ' 7224 to 7229 (6), which ends the 72xx run.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (112, N'4004', N'Other Alloy or Non-Alloy Steel', N'7224 to 7229')"
        ' 7301 to 7326 is 26 headings.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (113, N'4005', N'Steel Products', N'7301 to 7326')"
        ' 13 + 1 + 2 = 16 headings. 7414, 7416 and 7417 fall in the gaps and are listed by no row.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (114, N'4006', N'Copper and Copper Products', N'7401 to 7413; 7415; 7418 to 7419')"
        ' 7501 to 7508, 8 headings.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (115, N'4007', N'Nickel and Nickel Products', N'7501 to 7508')"
        ' 7601 to 7616, 16 headings.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (116, N'4008', N'Aluminium and Aluminium Products', N'7601 to 7616')"
        ' 2 + 1 + 1 = 4 headings. 7803 and 7805 are skipped.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (117, N'4009', N'Lead and Lead Products', N'7801 to 7802; 7804; 7806')"
        ' 5 + 1 = 6 headings. 7906 is skipped.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (118, N'4010', N'Zinc and Zinc Products', N'7901 to 7905; 7907')"
        ' 3 + 1 = 4 headings. 8004 to 8006 are skipped.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (119, N'4011', N'Tin and Tin Products', N'8001 to 8003; 8007')"
        ' 13 + 11 = 24 headings. The 82xx chapter between the two ranges belongs to IDs 58 and
        ' 121.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (120, N'4012', N'Other Base Metals and their Products', N'8101 to 8113; 8301 to 8311')"
        ' 11 + 3 = 14 headings. The gap at 8212 is filled by ID 58, a group from a different
        ' GroupCode block.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (121, N'4013', N'Hand Tools', N'8201 to 8211; 8213 to 8215')"
        ' A single heading, 8401. IDs 123 to 125 continue through 84xx.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (122, N'4014', N'Nuclear Reactors and Accessories', N'8401')"
        ' 8402 to 8404, 3 headings.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (123, N'4015', N'Boilers and Accessories', N'8402 to 8404')"
        ' 8405 to 8412, 8 headings.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (124, N'4016', N'Engines or Motors and parts thereof', N'8405 to 8412')"
        ' 72 + 2 = 74 headings (8484 − 8413 + 1 = 72). 8485 is skipped and listed by no row.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (125, N'4017', N'Machinery and Mechanical appliances', N'8413 to 8484; 8486 to 8487')"
        ' 8501 to 8505, 5 headings. ID 127 continues from 8506.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (126, N'4018', N'Electric Motors, Generators, Transformers and Parts thereof', N'8501 to 8505')"
        ' 8506 to 8507, 2 headings.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (127, N'4019', N'Batteries and Accumulators', N'8506 to 8507')"
        ' 12 + 3 + 24 = 39 headings. 8520 and 8524 are skipped and appear in no row.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (128, N'4020', N'Electrical and Electronic Equipments or Appliances', N'8508 to 8519; 8521 to 8523; 8525 to 8548')"
        ' IDs 129 to 132 cover 8601 to 8609: 6 headings here, then one each in the next three
        ' rows.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (129, N'4021', N'Railway Rolling Stock', N'8601 to 8606')"
        ' A single heading, 8607.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (130, N'4022', N'Parts of Railway Rolling Stock', N'8607')"
        ' A single heading, 8608.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (131, N'4023', N'Railway Track Fixtures and Fittings', N'8608')"
        ' A single heading, 8609, which closes the 86xx run.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (132, N'4024', N'Containers', N'8609')"
        ' 1 + 4 + 1 + 1 = 7 headings. The 8702 to 8703 between them belong to ID 134, and 8708
        ' belongs to ID 135.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (133, N'4025', N'Commercial Vehicles (3 or more wheels)', N'8701; 8704 to 8707; 8709; 8716')"
        ' 8702 to 8703, the headings skipped by ID 133. The name has a space after the opening
        ' parenthesis, stored as written.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (134, N'4026', N'Passenger Vehicles ( 4 or more wheels)', N'8702 to 8703')"
        ' Two single headings, 8708 and 8714, each sitting inside another vehicle group's span.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (135, N'4027', N'Parts and Accessories of Vehicles', N'8708; 8714')"
        ' A single heading, 8710.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (136, N'4028', N'Tanks and Armoured Vehicles and parts thereof', N'8710')"
        ' Two singles. 8712, between them, belongs to the next row.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (137, N'4029', N'Passenger Vehicles (2 and 3 Wheelers) - Motorised', N'8711; 8713')"
        ' Heading 8713 also appears in the row above, so it belongs to both groups.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (138, N'4030', N'Passenger Vehicles (2 or 3 Wheelers) - Non Motorised', N'8712; 8713; 8715')"
        ' Two singles. 8802, between them, belongs to ID 140.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (139, N'4031', N'Non-powered Aircraft and parts thereof', N'8801; 8803')"
        ' Heading 8803 is listed here and also in the row above, as part of '8802 to 8803'.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (140, N'4032', N'Aircraft, Spacecraft and parts thereof', N'8802 to 8803; 8805')"
        ' A single heading, 8804, between the ranges of ID 140.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (141, N'4033', N'Parachutes and Rotochutes', N'8804')"
        ' 8901 to 8904, 4 headings. ID 143 continues from 8905.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (142, N'4034', N'Ships and Boats', N'8901 to 8904')"
        ' 8905 to 8908, 4 headings, which ends the 89xx headings used here.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (143, N'4035', N'Floating Structures', N'8905 to 8908')"
        ' Heading 9033 is repeated in this row and in the next three rows. In row 146 it is the
        ' end of the range '9023 to 9033'. A lookup from heading to group can return up to four
        ' groups.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (144, N'4036', N'Optical Equipments and parts thereof', N'9001 to 9005; 9012 to 9013; 9033')"
        ' 3 + 2 + 1 = 6 headings. 9009 is skipped and listed by no row, so IDs 144 to 147 cover
        ' 9001 to 9033 except 9009.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (145, N'4037', N'Photographic or Cinematographic Equipment and parts thereof', N'9006 to 9008; 9010 to 9011; 9033')"
        ' 4 + 11 = 15 headings. The gap 9018 to 9022 is exactly ID 147's first range.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (146, N'4038', N'Measuring Instruments and parts thereof', N'9014 to 9017; 9023 to 9033')"
        ' 5 + 1 = 6 headings. Its 9033 is the fourth listing of that heading.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (147, N'4039', N'Surgical or Medical Instrument and parts thereof', N'9018 to 9022; 9033')"
        ' 9101 to 9114 is 14 headings.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (148, N'4040', N'Clocks or Watches and Parts thereof', N'9101 to 9114')"
        ' 2 + 5 = 7 headings. 9203 and 9204 are skipped.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (149, N'4041', N'Musical Instruments and Parts thereof', N'9201 to 9202; 9205 to 9209')"
        ' 9301 to 9307, 7 headings.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (150, N'4042', N'Arms or Ammunition and Parts thereof', N'9301 to 9307')"
        ' 9401 to 9404, 4 headings. IDs 152 and 153 take 9405 and 9406.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (151, N'4043', N'Medical or Vehicular or other Furniture and Mattress and parts thereof', N'9401 to 9404')"
        ' A single heading, 9405.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (152, N'4044', N'Lights and Fittings', N'9405')"
        ' A single heading, 9406.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (153, N'4045', N'Prefabricated Buildings', N'9406')"
        ' 9503 to 9508, 6 headings. 9501 and 9502 appear in no row.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (154, N'4046', N'Toys, games and sports Equipments', N'9503 to 9508')"
        ' 9608 to 9612, 5 headings. They fill the gap between ID 156's first two ranges.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (155, N'4047', N'Stationery Items', N'9608 to 9612')"
        ' 7 + 2 + 2 = 11 headings. With ID 155 (9608 to 9612) and ID 58 (9615 to 9616), the
        ' headings 9601 to 9618 are each assigned once. This is the last row of the 4xxx GroupCode
        ' block.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (156, N'4048', N'Miscellaneous manufactured articles', N'9601 to 9607; 9613 to 9614; 9617 to 9618')"
        ' This is the only row whose CETA is 'As Applicable'. Its GroupCode 4100 comes straight
        ' after 4048, so codes are not consecutive within a block.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (157, N'4100', N'Ancillary products or activities not elsewhere specified', N'As Applicable')"
        ' From this row to the last one, CETA is always 'Not Applicable'. Any code that turns CETA
        ' into heading numbers has to skip these rows.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (158, N'5001', N'Construction of residential buildings', N'Not Applicable')"
        ' Same CETA text as every row in this block. Rows are told apart only by GroupCode and
        ' NameOfProduct.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (159, N'5002', N'Construction of non-residential buildings', N'Not Applicable')"
        ' GroupCode 5003. The name contains commas inside the quoted literal, which need no
        ' escaping in T-SQL.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (160, N'5003', N'Construction of highways, roads, rails, bridges, etc.', N'Not Applicable')"
        ' The name is stored with a space after the hyphen in "non- industrial". Exact-name
        ' lookups must use it as written.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (161, N'5004', N'Construction of industrial and non- industrial plants, structures and facilities', N'Not Applicable')"
        ' GroupCode 5005, still consecutive with 5001 to 5006.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (162, N'5005', N'Laying of pipelines, communication and power lines', N'Not Applicable')"
        ' GroupCode 5006 is the last consecutive code before the jump to 5051.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (163, N'5006', N'Other construction activities not elsewhere specified', N'Not Applicable')"
        ' The codes in this block are not consecutive: 5006 is followed by 5051, 5061 and 5071.
        ' Adding a code in a gap does not require renumbering the others, but the ID column does
        ' stay sequential.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (164, N'5051', N'Real estate development activities', N'Not Applicable')"
        ' GroupCode 5061, ten above 5051.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (165, N'5061', N'Architectural and engineering services', N'Not Applicable')"
        ' GroupCode 5071, ten above 5061. The next row starts a new hundred at 5101.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (166, N'5071', N'Construction and real estate related services', N'Not Applicable')"
        ' GroupCode 5101 begins a run of consecutive codes up to 5109 (IDs 167 to 175).
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (167, N'5101', N'Basic telephone services - wired and WLL', N'Not Applicable')"
        ' GroupCode 5102. The name uses a hyphen between spaces, stored exactly as written.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (168, N'5102', N'Cellular mobile telephone services - wireless and WLL', N'Not Applicable')"
        ' GroupCode 5103, consecutive with 5101 to 5109.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (169, N'5103', N'Internet and broadband services', N'Not Applicable')"
        ' GroupCode 5104, consecutive with 5101 to 5109.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (170, N'5104', N'National long distance services', N'Not Applicable')"
        ' GroupCode 5105, consecutive with 5101 to 5109.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (171, N'5105', N'International long distance services', N'Not Applicable')"
        ' GroupCode 5106, consecutive with 5101 to 5109.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (172, N'5106', N'Public mobile radio trunk services', N'Not Applicable')"
        ' GroupCode 5107, consecutive with 5101 to 5109.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (173, N'5107', N'Global mobile personal communication services', N'Not Applicable')"
        ' GroupCode 5108, consecutive with 5101 to 5109.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (174, N'5108', N'Passive telecom infrastructure and tower facilities', N'Not Applicable')"
        ' GroupCode 5109, the end of the consecutive run. Codes then step by ten: 5121, 5131,
        ' 5141.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (175, N'5109', N'Cable landing stations', N'Not Applicable')"
        ' GroupCode 5121 follows 5109, so 5110 to 5120 are unused.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (176, N'5121', N'Broadcasting and related services', N'Not Applicable')"
        ' GroupCode 5131, ten above 5121.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (177, N'5131', N'Performing art and entertainment services', N'Not Applicable')"
        ' GroupCode 5141, ten above 5131. This is the last code in the 51xx range.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (178, N'5141', N'Other communication services not elsewhere specified', N'Not Applicable')"
        ' GroupCode 5201 opens a run of four consecutive codes, 5201 to 5204.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (179, N'5201', N'Publishing of newspapers, journals and periodicals', N'Not Applicable')"
        ' GroupCode 5202, consecutive with 5201 to 5204.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (180, N'5202', N'Book publishing', N'Not Applicable')"
        ' GroupCode 5203, consecutive with 5201 to 5204.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (181, N'5203', N'Advertising services', N'Not Applicable')"
        ' GroupCode 5204, the last of the 52xx codes.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (182, N'5204', N'News agency activities', N'Not Applicable')"
        ' Passenger transport uses 5301 to 5304. The same four modes recur as 5401 to 5404 for
        ' goods, so the last digit lines up between the two runs.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (183, N'5301', N'Transportation of passengers - by road', N'Not Applicable')"
        ' GroupCode 5302, the rail counterpart of 5402.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (184, N'5302', N'Transportation of passengers - by rail', N'Not Applicable')"
        ' GroupCode 5303, the water counterpart of 5403.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (185, N'5303', N'Transportation of passengers - by water', N'Not Applicable')"
        ' GroupCode 5304, the air counterpart of 5404.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (186, N'5304', N'Transportation of passengers - by air', N'Not Applicable')"
        ' The name holds two spaces between "of" and "goods". It is stored that way, so an
        ' exact-name comparison must match both spaces.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (187, N'5401', N'Transportation or distribution of  goods - by road', N'Not Applicable')"
        ' GroupCode 5402. This name has a single space at the same place where ID 187 has two.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (188, N'5402', N'Transportation or distribution of goods - by rail', N'Not Applicable')"
        ' GroupCode 5403, the water counterpart of 5303.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (189, N'5403', N'Transportation or distribution of goods - by water', N'Not Applicable')"
        ' GroupCode 5404, the air counterpart of 5304.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (190, N'5404', N'Transportation or distribution of goods - by air', N'Not Applicable')"
        ' GroupCode 5405 has no passenger counterpart, since the 53xx codes stop at 5304.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (191, N'5405', N'Transportation or distribution of goods - by pipeline', N'Not Applicable')"
        ' GroupCode 5406. After it the codes step by ten: 5411, 5421, 5431, 5441, 5451, 5461.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (192, N'5406', N'Transmission or distribution of electricity', N'Not Applicable')"
        ' GroupCode 5411 follows 5406, so 5407 to 5410 are unused.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (193, N'5411', N'Cargo and baggage handling activities', N'Not Applicable')"
        ' GroupCode 5421, ten above 5411.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (194, N'5421', N'Service activities incidental to transportation', N'Not Applicable')"
        ' GroupCode 5431, ten above 5421.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (195, N'5431', N'Storage and warehousing activities', N'Not Applicable')"
        ' GroupCode 5441, ten above 5431.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (196, N'5441', N'Port activities', N'Not Applicable')"
        ' GroupCode 5451, ten above 5441.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (197, N'5451', N'Rental services of transport vehicles', N'Not Applicable')"
        ' GroupCode 5461, the last of the 5xxx block before 6001.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (198, N'5461', N'Tours and travel activities', N'Not Applicable')"
        ' First row with a 6xxx GroupCode. ID 199 maps to code 6001.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (199, N'6001', N'Banking services', N'Not Applicable')"
        ' GroupCode 6002, one of 6001 to 6007 (IDs 199 to 205).
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (200, N'6002', N'Non-banking financial services', N'Not Applicable')"
        ' GroupCode 6003, consecutive with 6001 to 6007.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (201, N'6003', N'Investment banking services', N'Not Applicable')"
        ' GroupCode 6004, consecutive with 6001 to 6007.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (202, N'6004', N'Financial leasing services', N'Not Applicable')"
        ' GroupCode 6005, consecutive with 6001 to 6007.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (203, N'6005', N'Services auxiliary to banking and financial services', N'Not Applicable')"
        ' GroupCode 6006, consecutive with 6001 to 6007.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (204, N'6006', N'Leasing or rental of tangible assets', N'Not Applicable')"
        ' GroupCode 6007, the end of the 60xx run.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (205, N'6007', N'Leasing of non-financial intangible assets', N'Not Applicable')"
        ' GroupCode 6101 begins 6101 to 6104 (IDs 206 to 209).
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (206, N'6101', N'Life insurance services', N'Not Applicable')"
        ' GroupCode 6102, consecutive with 6101 to 6104.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (207, N'6102', N'Non-life insurance services', N'Not Applicable')"
        ' GroupCode 6103, consecutive with 6101 to 6104.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (208, N'6103', N'Reinsurance services', N'Not Applicable')"
        ' GroupCode 6104, the last of the 61xx codes.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (209, N'6104', N'Pension services', N'Not Applicable')"
        ' GroupCode 6201, the first of two 62xx codes.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (210, N'6201', N'Brokerage and agency services', N'Not Applicable')"
        ' Inside a T-SQL N'...' literal, an apostrophe is written as two single quotes. The stored
        ' name therefore has one apostrophe. Any new name containing an apostrophe must be doubled
        ' the same way, or the literal closes early and the whole batch fails.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (211, N'6202', N'Market intermediaries'' services', N'Not Applicable')"
        ' GroupCode 6301, the first of two 63xx codes.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (212, N'6301', N'Postal services', N'Not Applicable')"
        ' GroupCode 6302, the last of the 63xx codes.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (213, N'6302', N'Courier services', N'Not Applicable')"
        ' GroupCode 6401 begins 6401 to 6407 (IDs 214 to 220).
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (214, N'6401', N'Accounting, auditing and bookkeeping services', N'Not Applicable')"
        ' GroupCode 6402, consecutive with 6401 to 6407.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (215, N'6402', N'Management consulting services', N'Not Applicable')"
        ' GroupCode 6403, consecutive with 6401 to 6407.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (216, N'6403', N'Legal services', N'Not Applicable')"
        ' GroupCode 6404, consecutive with 6401 to 6407.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (217, N'6404', N'Human Resource placement and management services', N'Not Applicable')"
        ' GroupCode 6405, consecutive with 6401 to 6407.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (218, N'6405', N'Business support services', N'Not Applicable')"
        ' GroupCode 6406, consecutive with 6401 to 6407.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (219, N'6406', N'Research and experimental development services', N'Not Applicable')"
        ' GroupCode 6407, the last of the 64xx codes.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (220, N'6407', N'Other professional services', N'Not Applicable')"
        ' GroupCode 6501 begins 6501 to 6506 (IDs 221 to 226).
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (221, N'6501', N'Education services', N'Not Applicable')"
        ' GroupCode 6502, consecutive with 6501 to 6506.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (222, N'6502', N'Human healthcare services', N'Not Applicable')"
        ' GroupCode 6503, consecutive with 6501 to 6506.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (223, N'6503', N'Veterinary services', N'Not Applicable')"
        ' GroupCode 6504, consecutive with 6501 to 6506.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (224, N'6504', N'Sports, amusement and recreational activities', N'Not Applicable')"
        ' GroupCode 6505, consecutive with 6501 to 6506.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (225, N'6505', N'Other personal service activities', N'Not Applicable')"
        ' GroupCode 6506, the last of the 65xx codes.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (226, N'6506', N'Other social services', N'Not Applicable')"
        ' GroupCode 6601 is the only 66xx code in the table.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (227, N'6601', N'Accommodation, food and beverage services', N'Not Applicable')"
        ' GroupCode 6701 begins 6701 to 6708 (IDs 228 to 235). These are GroupCodes, not the CETA
        ' 6701 and 6702 headings of IDs 103 and 104.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (228, N'6701', N'Collection and waste management activities', N'Not Applicable')"
        ' The name is stored as "dry - cleaning", with spaces around the hyphen. Exact-name
        ' lookups must use it as written.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (229, N'6702', N'Dyeing, colouring, washing and dry - cleaning services', N'Not Applicable')"
        ' GroupCode 6703. The same digits appear as a CETA heading in ID 7, so GroupCode and CETA
        ' must never be compared with each other.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (230, N'6703', N'General cleaning services', N'Not Applicable')"
        ' GroupCode 6704, consecutive with 6701 to 6708.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (231, N'6704', N'Installation, maintenance and repair services', N'Not Applicable')"
        ' GroupCode 6705, consecutive with 6701 to 6708.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (232, N'6705', N'Investigation and security services', N'Not Applicable')"
        ' GroupCode 6706, consecutive with 6701 to 6708.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (233, N'6706', N'Market research and public opinion polling services', N'Not Applicable')"
        ' GroupCode 6707, consecutive with 6701 to 6708.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (234, N'6707', N'Packaging activities', N'Not Applicable')"
        ' GroupCode 6708, the last of the 67xx codes.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (235, N'6708', N'Photographic services', N'Not Applicable')"
        ' GroupCode 6801 is the only 68xx code. The parentheses in the name are plain characters
        ' inside the literal.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (236, N'6801', N'Information technology (IT) and IT enabled services', N'Not Applicable')"
        ' GroupCode 6901 is the only 69xx code.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (237, N'6901', N'General public administration services', N'Not Applicable')"
        ' GroupCode 7001 stands alone between the 6xxx and 8xxx blocks and is the last service row
        ' before wholesale trade.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (238, N'7001', N'Any other service activity not elsewhere specified', N'Not Applicable')"
        ' First row with an 8xxx GroupCode. ID 239 maps to code 8001. There is no 7xxx block apart
        ' from the single code 7001 just above.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (239, N'8001', N'Wholesale trade of agricultural raw materials and live animals', N'Not Applicable')"
        ' Square brackets inside a quoted N'...' literal are ordinary characters. Unlike the
        ' bracketed object names, they need no escaping.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (240, N'8002', N'Wholesale trade of food, beverages and tobacco [includes fruits, vegetables, dairy products, etc.]', N'Not Applicable')"
        ' GroupCode 8003. Wholesale codes run 8001 to 8013 with no gaps (IDs 239 to 251).
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (241, N'8003', N'Wholesale trade of textiles, clothing and footwear', N'Not Applicable')"
        ' GroupCode 8004, whose name matches retail 9004 after the first word.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (242, N'8004', N'Wholesale trade of household appliances, articles and equipments', N'Not Applicable')"
        ' GroupCode 8005, paired by name with retail 9005.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (243, N'8005', N'Wholesale trade of miscellaneous consumer goods', N'Not Applicable')"
        ' GroupCode 8006, paired by name with retail 9006.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (244, N'8006', N'Wholesale trade of construction materials and hardware', N'Not Applicable')"
        ' GroupCode 8007, paired by name with retail 9007.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (245, N'8007', N'Wholesale trade of chemical and pharmaceutical products', N'Not Applicable')"
        ' GroupCode 8008, paired by name with retail 9008.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (246, N'8008', N'Wholesale trade of personal care products', N'Not Applicable')"
        ' GroupCode 8009, paired by name with retail 9009.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (247, N'8009', N'Wholesale trade of machinery, equipment and supplies', N'Not Applicable')"
        ' GroupCode 8010, paired by name with retail 9010.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (248, N'8010', N'Wholesale trade of solid, liquid and gaseous fuels and related products', N'Not Applicable')"
        ' GroupCode 8011, paired by name with retail 9011.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (249, N'8011', N'Wholesale trade of ores, minerals, metals and articles thereof', N'Not Applicable')"
        ' GroupCode 8012, paired by name with retail 9012.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (250, N'8012', N'Wholesale trade of stones, pearls and precious metals', N'Not Applicable')"
        ' GroupCode 8013, the last wholesale code. Its retail counterpart by name is 9014, not
        ' 9013.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (251, N'8013', N'Wholesale trade of other products not elsewhere specified', N'Not Applicable')"
        ' First row with a 9xxx GroupCode. ID 252 maps to code 9001, and the retail rows mirror
        ' the wholesale rows 8001 to 8013 by name.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (252, N'9001', N'Retail trade of agricultural raw materials and live animals', N'Not Applicable')"
        ' Same bracketed text as wholesale 8002. The two names differ only in their first word.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (253, N'9002', N'Retail trade of food, beverages and tobacco [includes fruits, vegetables, dairy products, etc.]', N'Not Applicable')"
        ' GroupCode 9003, paired by name with 8003.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (254, N'9003', N'Retail trade of textiles, clothing and footwear', N'Not Applicable')"
        ' GroupCode 9004, paired by name with 8004.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (255, N'9004', N'Retail trade of household appliances, articles and equipments', N'Not Applicable')"
        ' GroupCode 9005, paired by name with 8005.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (256, N'9005', N'Retail trade of miscellaneous consumer goods', N'Not Applicable')"
        ' GroupCode 9006, paired by name with 8006.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (257, N'9006', N'Retail trade of construction materials and hardware', N'Not Applicable')"
        ' GroupCode 9007, paired by name with 8007.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (258, N'9007', N'Retail trade of chemical and pharmaceutical products', N'Not Applicable')"
        ' GroupCode 9008, paired by name with 8008.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (259, N'9008', N'Retail trade of personal care products', N'Not Applicable')"
        ' GroupCode 9009, paired by name with 8009.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (260, N'9009', N'Retail trade of machinery, equipment and supplies', N'Not Applicable')"
        ' GroupCode 9010, paired by name with 8010.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (261, N'9010', N'Retail trade of solid, liquid and gaseous fuels and related products', N'Not Applicable')"
        ' GroupCode 9011, paired by name with 8011.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (262, N'9011', N'Retail trade of ores, minerals, metals and articles thereof', N'Not Applicable')"
        ' GroupCode 9012, the last retail code that lines up with its wholesale counterpart by
        ' suffix (8012).
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (263, N'9012', N'Retail trade of stones, pearls and precious metals', N'Not Applicable')"
        ' Retail gains 'vehicles' at 9013, so the retail codes from here on no longer line up with
        ' the wholesale codes by suffix. For example, 9014 pairs by name with 8013, not with 8014.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (264, N'9013', N'Retail trade of vehicles', N'Not Applicable')"
        ' GroupCode 9014 carries the name ending of wholesale 8013, shifted up one code by the
        ' inserted 9013.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (265, N'9014', N'Retail trade of other products not elsewhere specified', N'Not Applicable')"
        ' GroupCode 9015 has no wholesale counterpart. The name's commas and full stop sit inside
        ' the literal and need no escaping.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (266, N'9015', N'Retail sale of any product via mail order, Internet, television, radio and telephone, etc.', N'Not Applicable')"
        ' This is the last row, with ID 267. A new row should use ID 268 and keep the vbNewLine
        ' prefix and the full column list like the lines above.
        DBUpdatestring = DBUpdatestring & vbNewLine & "INSERT [dbo].[Cost - ProductOrActivityGroupFindAnnexure] ([ID], [GroupCode], [NameOfProduct], [CETA]) VALUES (267, N'9016', N'Retail sale of any product not in stores, stalls or markets', N'Not Applicable')"
        ' The command text now holds the CREATE followed by 267 INSERTs. It goes to the server as
        ' one batch in a single round trip. If any statement in it raises an error, On Error
        ' Resume Next swallows the exception and the routine ends with no report.
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        ' The batch has no time limit, so the long run of INSERTs is never cut off by a timeout.
        DBUpdateCommand.CommandTimeout = 0
        ' Execution reaches here only after the DROP has been attempted. The CREATE is the first
        ' statement of this batch, ahead of the INSERTs that depend on it.
        DBUpdateCommand.ExecuteNonQuery()
    End Sub
End Module
