''' <summary>
''' Checks the data-layer methods against the database that run.sh loads. Each test makes fresh
''' outlet or user codes with NewCode, and its own rows with Book and AddItems, so rows left by
''' other tests do not match its filters. Listed reduces LoadDietApprovalList to the db_slno values
''' in query order. Flags reads a booking's approved, cancel and auto-repeat letters, in that order,
''' so writes can be checked after CancelDiet and SaveDietApproval.
''' </summary>
Public Class DataLayerTests
    Private ReadOnly Approval As New DietApprovalBLL
    Private ReadOnly Day As New Date(2031, 3, 10)

    ''' <summary>
    ''' Assert.Equal compares order too, so expected arrays follow the query's ORDER BY dbd_date,
    ''' db_slno.
    ''' </summary>
    Private Function Listed(Outlets As String, FromDate As Date, ToDate As Date, Optional Stopped As String = "") As Integer()
        Return Approval.LoadDietApprovalList(Outlets, FromDate, ToDate, Stopped, "").Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("db_slno"))).ToArray()
    End Function

    <Fact>
    Sub ListTakesBothEndsOfTheDateRange()
        Dim o = NewCode()
        ' The bookings on Day-1 and Day+3 lie just outside Day..Day+2. Together with the two on
        ' its ends, they show BETWEEN takes both ends and nothing beyond.
        Book(o, Day.AddDays(-1))
        Dim first = Book(o, Day), last = Book(o, Day.AddDays(2))
        Book(o, Day.AddDays(3))
        Assert.Equal({first, last}, Listed(o, Day, Day.AddDays(2)))
    End Sub

    <Fact>
    Sub ListFiltersByOneTwoOrAllOutlets()
        Dim a = NewCode(), b = NewCode(), c = NewCode()
        Dim inA = Book(a, Day), inB = Book(b, Day), inC = Book(c, Day)
        Assert.Equal({inA}, Listed(a, Day, Day))
        Assert.Equal({inA, inB}, Listed(a & "','" & b, Day, Day))
        ' Superset, not Equal, because the all-outlets list also holds other tests' bookings of
        ' that day.
        Assert.Superset(New HashSet(Of Integer)({inA, inB, inC}), New HashSet(Of Integer)(Listed("", Day, Day)))
    End Sub

    <Fact>
    Sub ListLeavesOutApprovedCancelledAndStoppedUnlessAsked()
        Dim o = NewCode()
        ' The stopped booking gets dbc_stop 'Y' through Book. The approved and cancelled flags are
        ' set by direct SQL just below.
        Dim pending = Book(o, Day), stopped = Book(o, Day, "Y"), approved = Book(o, Day), cancelled = Book(o, Day)
        Scalar("UPDATE dietbooking SET dbc_approved = 'Y' WHERE db_slno = @p0", approved)
        Scalar("UPDATE dietbooking SET dbc_cancel = 'Y' WHERE db_slno = @p0", cancelled)
        Assert.Equal({pending}, Listed(o, Day, Day))
        Assert.Equal({pending, stopped}, Listed(o, Day, Day, "Y"))
    End Sub

    <Fact>
    Sub ListGivesTheBalanceOfAdvanceLessSettledAndRefund()
        Dim o = NewCode()
        Book(o, Day)
        ' Book's admission gives 1000 - 300 - 200 = 500. The upper-case column name still matches,
        ' because DataTable column lookup ignores case.
        Assert.Equal(500D, CDec(Approval.LoadDietApprovalList(o, Day, Day, "", "").Rows(0)("BALANCE")))
    End Sub

    <Fact>
    Sub DetailRowsComeWithAndWithoutTheDietGroup()
        Dim sl = Book(NewCode(), Day)
        AddItems(sl)
        Dim withGroup = Approval.LoadDietDetl(sl, "")
        Assert.Equal(2, withGroup.Rows.Count)
        Assert.Equal("Diabetic", withGroup.Rows(0)("DGC_DESC"))
        ' The second item has a NULL dg_code, so the LEFT JOIN yields DBNull.
        Assert.True(IsDBNull(withGroup.Rows(1)("DGC_DESC")))
        Dim withoutGroup = Approval.LoadDietDetails(sl, "")
        Assert.Equal(2, withoutGroup.Rows.Count)
        Assert.False(withoutGroup.Columns.Contains("DGC_DESC"))
        Assert.Equal("Idli & Sambar", withoutGroup.Rows(0)("FIC_DESC"))
    End Sub

    <Fact>
    Sub CancelDietStopsAutoRepeatOnlyWhenAskedAndFailsForAnUnknownBooking()
        Dim first = Book(NewCode(), Day)
        Dim ip As String = Scalar("UPDATE dietbooking SET dbc_autorepeat = 'Y' WHERE db_slno = @p0 RETURNING ip_no", first)
        Dim second As Integer = Scalar("INSERT INTO dietbooking (ip_no, dbd_date, outlet_code, dbc_autorepeat) VALUES (@p0, @p1, 'X', 'Y') RETURNING db_slno", ip, Day)
        Assert.True(Approval.CancelDiet(first, "N", ip))
        ' The first booking is cancelled but keeps auto-repeat "Y", because AutoRepeat was "N";
        ' the second is untouched ("NNY").
        Assert.Equal({"NYY", "NNY"}, {Flags(first), Flags(second)})
        Assert.True(Approval.CancelDiet(second, "Y", ip))
        ' With AutoRepeat "Y", both bookings of the admission lose auto-repeat.
        Assert.Equal({"NYN", "NYN"}, {Flags(first), Flags(second)})
        ' db_slno -1 matches no booking, so nothing is cancelled and False comes back.
        Assert.False(Approval.CancelDiet("-1", "Y", ip))
    End Sub

    <Fact>
    Sub SaveDietApprovalApprovesEveryListedBooking()
        Dim o = NewCode()
        Dim a = Book(o, Day), b = Book(o, Day), c = Book(o, Day)
        Assert.True(Approval.SaveDietApproval(New List(Of String) From {a, b}, "Y"))
        ' c was not in the list and stays "NNN".
        Assert.Equal({"YNN", "YNN", "NNN"}, {Flags(a), Flags(b), Flags(c)})
    End Sub

    <Fact>
    Sub MarkedOutletsMatchUserOutletHospitalAndType()
        Dim user = NewCode(), indent As New IndentBLL
        Scalar("INSERT INTO useroutlet VALUES (@p0, 'NS1', 'H1', 'DT')", user)
        Assert.Equal(1, indent.GetMarkedOulets(user, "NS1", "H1", "DT", "").Rows.Count)
        ' Changing only the outlet, or only the type on the next line, leaves no match.
        Assert.Equal(0, indent.GetMarkedOulets(user, "NS2", "H1", "DT", "").Rows.Count)
        Assert.Equal(0, indent.GetMarkedOulets(user, "NS1", "H1", "PH", "").Rows.Count)
    End Sub

    <Fact>
    Sub ConvertToDateTakesOnlyTheExactFormat()
        Dim gen As New GenFunction, d As Date
        Assert.True(gen.ConvertToDate("05/03/2031", d, "dd/MM/yyyy"))
        Assert.Equal(New Date(2031, 3, 5), d)
        Assert.False(gen.ConvertToDate("2031-03-05", d, "dd/MM/yyyy"))
        ' The pattern fits, but 31 February does not exist, so parsing fails.
        Assert.False(gen.ConvertToDate("31/02/2031", d, "dd/MM/yyyy"))
    End Sub
End Class
