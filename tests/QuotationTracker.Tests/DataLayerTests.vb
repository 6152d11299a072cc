' The rules the data layer rests on (clsDataStore, ClsConditionBuilder, QT_ClsCommon), run against the
' stand-in database.
Imports System.Data.SqlClient
Imports QT_ClsCommon
Imports Op = QuotationTracker.ClsConditionBuilder.ComparisionOperator
Imports Typ = QuotationTracker.ClsConditionBuilder.DataType

''' <summary>
''' Each test checks one rule of the data layer directly: it writes rows with clsDataStore.Access or
''' the DbInsert helper, then reads them back with DbValue or with the class under test.
''' </summary>
Public Class DataLayerTests

    ''' <summary>The text one condition gives on its own.</summary>
    Private Shared Function Cond(ps_Field As String, pe_Op As Op, pe_Type As Typ, po_Value1 As Object,
                                 Optional po_Value2 As Object = Nothing, Optional pb_Plain As Boolean = True) As String
        ' A new builder for each call keeps conditions from being joined with AND. Trim removes
        ' the single trailing space that GetQuery leaves after each condition, which the
        ' base-query assertions below still show.
        Dim lo_Builder As New ClsConditionBuilder
        lo_Builder.Add(ps_Field, pe_Op, pe_Type, po_Value1, po_Value2, pb_Plain)
        Return lo_Builder.GetQuery().Trim()
    End Function

    <Fact>
    Public Sub ConditionBuilder_WritesEachOperatorAndType_AndJoinsTheBaseQuery()
        Dim ldt_At As New Date(2024, 3, 5, 14, 30, 0)
        ' Numeric values are written bare, while a DBNull value on the next line turns Equals into
        ' IS NULL.
        Assert.Equal("empID = 5", Cond("empID", Op.Equals, Typ.NumericType, 5L))
        Assert.Equal("empID IS NULL", Cond("empID", Op.Equals, Typ.NumericType, DBNull.Value))
        Assert.Equal("prodPrice > 12.5", Cond("prodPrice", Op.GreaterThan, Typ.NumericType, 12.5))
        ' String values go between single quotes exactly as passed, so the doubled apostrophe here
        ' comes from the caller. Contains wraps the value in % signs for LIKE.
        Assert.Equal("enqName = 'O''Brien'", Cond("enqName", Op.Equals, Typ.StringType, "O''Brien"))
        Assert.Equal("enqName LIKE '%abc%'", Cond("enqName", Op.Contains, Typ.StringType, "abc"))
        ' A Boolean True is written as 1, and dates are written as 'yyyy-MM-dd HH:mm:ss'.
        Assert.Equal("bndIsActive = 1", Cond("bndIsActive", Op.Equals, Typ.BooleanType, True))
        Assert.Equal("enqDate > '2024-03-05 14:30:00'", Cond("enqDate", Op.GreaterThan, Typ.DateType, ldt_At))
        Assert.Equal("enqDate >= '2024-03-05 14:30:00'", Cond("enqDate", Op.GreaterThanEquals, Typ.DateType, ldt_At))
        Assert.Equal("enqDate < '2024-03-05 14:30:00'", Cond("enqDate", Op.LesserThan, Typ.DateType, ldt_At))
        Assert.Equal("enqDate <= '2024-03-05 14:30:00'", Cond("enqDate", Op.LesserThanEquals, Typ.DateType, ldt_At))
        ' With two values, Between gives BETWEEN low AND high. Here AddDays(-4).Date moves 5 March
        ' 14:30 to 1 March 00:00:00.
        Assert.Equal("enqDate BETWEEN '2024-03-01 00:00:00' AND '2024-03-05 14:30:00'", Cond("enqDate", Op.Between, Typ.DateType, ldt_At.AddDays(-4).Date, ldt_At))
        ' When the second value of Between is Nothing, the condition falls back to >= on the first
        ' value.
        Assert.Equal("enqDate >= '2024-03-05 14:30:00'", Cond("enqDate", Op.Between, Typ.DateType, ldt_At, Nothing))
        ' FormatDateField wraps the column in CONVERT with style 120 and length 10. With the last
        ' argument False, this date comes out without a time, so it matches that 10-character
        ' text. The Between case above still shows 00:00:00 for a midnight date.
        Assert.Equal("CONVERT(varchar(10), enqRemindOn, 120) = '2024-03-05'",
                     Cond(ClsFieldParser.FormatDateField("enqRemindOn", ClsFieldParser.dateformat.yyyyMMdd, "-"), Op.Equals, Typ.DateType, ldt_At.Date, Nothing, False))
        ' FormatTimeField uses style 108 and length 8. The time value is passed as a ready string.
        Assert.Equal("CONVERT(varchar(8), enqRemindOn, 108) <= '14:30:00'",
                     Cond(ClsFieldParser.FormatTimeField("enqRemindOn", ClsFieldParser.TimeFormat.hhmmss, ":"), Op.LesserThanEquals, Typ.TimeType, "14:30:00", Nothing, False))

        ' The base query's only WHERE sits inside a subquery, yet the builder still adds its own
        ' WHERE. A top-level WHERE, as in the next base query, makes it join the conditions with
        ' AND instead.
        Dim lo_Builder As New ClsConditionBuilder With {.BaseQuery = "SELECT * FROM Enquiry e JOIN (SELECT enqID FROM FollowUp WHERE fuID > 0) f ON f.enqID = e.enqID"}
        lo_Builder.Add("e.empID", Op.Equals, Typ.NumericType, 1)
        lo_Builder.Add("e.enqName", Op.Contains, Typ.StringType, "x")
        Assert.Equal("SELECT * FROM Enquiry e JOIN (SELECT enqID FROM FollowUp WHERE fuID > 0) f ON f.enqID = e.enqID WHERE e.empID = 1 AND e.enqName LIKE '%x%' ", lo_Builder.GetQuery())
        lo_Builder.BaseQuery = "SELECT * FROM Enquiry WHERE enqID > 0"
        Assert.Equal("SELECT * FROM Enquiry WHERE enqID > 0 AND e.empID = 1 AND e.enqName LIKE '%x%' ", lo_Builder.GetQuery())
    End Sub

    <Fact>
    Public Sub ConditionBuilder_QueryFindsTheRow()
        Dim ls_Name = NewName("Lead")
        Dim ldt_Date As New Date(2023, 7, 14, 10, 15, 0)
        Dim ll_ID = DbInsert("INSERT INTO Enquiry (enqName, empID, enqDate) VALUES (@p0, 1, @p1)", ls_Name, ldt_Date)
        Dim lo_Builder As New ClsConditionBuilder With {.BaseQuery = "SELECT enqID FROM Enquiry"}
        ' Contains on a tail of the unique name, together with the other three conditions, must
        ' narrow the result to exactly the inserted row.
        lo_Builder.Add("enqName", Op.Contains, Typ.StringType, ls_Name.Substring(5))
        lo_Builder.Add("empID", Op.Equals, Typ.NumericType, 1)
        ' The range from midnight to the next midnight takes in the 10:15 row. The next condition
        ' compares the date-only CONVERT text with the same day.
        lo_Builder.Add("enqDate", Op.Between, Typ.DateType, ldt_Date.Date, ldt_Date.Date.AddDays(1))
        lo_Builder.Add(ClsFieldParser.FormatDateField("enqDate", ClsFieldParser.dateformat.yyyyMMdd, "-"), Op.Equals, Typ.DateType, ldt_Date.Date, Nothing, False)
        Dim lo_Table = clsDataStore.Access.FillStatement(lo_Builder.GetQuery())
        Assert.Equal({ll_ID}, lo_Table.Rows.Cast(Of DataRow)().Select(Function(r) CLng(r("enqID"))).ToArray())
    End Sub

    <Fact>
    Public Sub Transaction_RollbackDropsTheInsert_CommitKeepsIt()
        Dim lo_Tran As New clsDataStore.Access.Transaction
        ' Rolling back before anything has begun must not throw, and neither must the rollback
        ' after a commit further down.
        lo_Tran.RollbackTransaction() ' nothing begun yet
        lo_Tran.BeginTransaction()
        Dim ll_Gone = lo_Tran.InsertStatement("INSERT INTO Brand (bndName, bndIsActive) VALUES (@n, 1)", {New SqlParameter("@n", NewName("Brand"))})
        ' Inside the transaction, the uncommitted row is visible to its own query.
        Assert.Equal(1, CInt(lo_Tran.GetSingleValue("SELECT COUNT(*) FROM Brand WHERE bndID = @id", {New SqlParameter("@id", ll_Gone)})))
        lo_Tran.RollbackTransaction()
        ' This read runs outside the transaction, so after the rollback the row must be gone.
        Assert.Equal(0, CInt(DbValue("SELECT COUNT(*) FROM Brand WHERE bndID = @p0", ll_Gone)))
        lo_Tran.BeginTransaction()
        Dim ll_Kept = lo_Tran.InsertStatement("INSERT INTO Brand (bndName, bndIsActive) VALUES (@n, 1)", {New SqlParameter("@n", NewName("Brand"))})
        lo_Tran.CommitTransaction()
        lo_Tran.RollbackTransaction() ' already over
        Assert.Equal(1, CInt(DbValue("SELECT COUNT(*) FROM Brand WHERE bndID = @p0", ll_Kept)))
    End Sub

    <Fact>
    Public Sub InsertStatement_ReturnsTheNewIdentity()
        Dim ls_Name = NewName("Brand")
        Dim ll_ID = clsDataStore.Access.InsertStatement("INSERT INTO Brand (bndName, bndIsActive) VALUES (@n, 1)", {New SqlParameter("@n", ls_Name)})
        ' The returned identity must match the ID found again by the unique brand name.
        Assert.Equal(CLng(DbValue("SELECT bndID FROM Brand WHERE bndName = @p0", ls_Name)), ll_ID)
    End Sub

    <Fact>
    Public Sub GetSingleValue_GivesDBNullForNull_AndNothingForNoRow()
        Dim ls_Missing = NewName("None")
        ' MAX over no rows still returns one row holding NULL, which comes back as DBNull.Value. A
        ' plain select with no rows comes back as Nothing.
        Assert.Equal(DBNull.Value, DbValue("SELECT MAX(bndID) FROM Brand WHERE bndName = @p0", ls_Missing))
        Assert.Null(DbValue("SELECT bndID FROM Brand WHERE bndName = @p0", ls_Missing))
    End Sub

    <Fact>
    Public Sub CanDeleteStatements_TrueOnlyWhenEveryCountIsZero()
        Dim ll_ID = DbInsert("INSERT INTO Brand (bndName, bndIsActive) VALUES (@p0, 1)", NewName("Brand"))
        Dim lo_Counts As New Collection
        ' CanDeleteStatements runs every count query in the Collection. The second query asks for
        ' the negated ID, so only the TeamBrands count can change.
        lo_Counts.Add("SELECT COUNT(*) FROM TeamBrands WHERE bndID = " & ll_ID)
        lo_Counts.Add("SELECT COUNT(*) FROM Brand WHERE bndID = -" & ll_ID)
        Assert.True(clsDataStore.Access.CanDeleteStatements(lo_Counts))
        ' Linking the brand to a team makes the first count 1, so the same set of checks must now
        ' say False.
        DbInsert("INSERT INTO TeamBrands (tID, bndID) VALUES (0, @p0)", ll_ID)
        Assert.False(clsDataStore.Access.CanDeleteStatements(lo_Counts))
    End Sub

End Class
