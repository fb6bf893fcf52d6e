' The page's jobs through the running site (run.sh starts it).
Public Class SiteTests
    ''' <summary>
    ''' xUnit makes a new instance per test, so each test has its own Site with its own cookies and
    ''' so its own session.
    ''' </summary>
    Private ReadOnly Site As New Site
    Private ReadOnly Today As Date = Date.Today

    <Fact>
    Sub OpenListsTodaysPendingBookingsWithTheFirstSelected()
        Dim o = NewCode()
        Dim plain = Book(o, Today), withPhoto = Book(o, Today)
        ' The assertions below expect these values to show as Changeplan.png, classNVSquare and
        ' HTML-encoded remarks.
        Scalar("UPDATE dietbooking SET dbc_dietchange = 'Y', dbc_diettype = 'N', dbn_totalcalory = 1850, dbc_remarks = 'Salt < 2g' WHERE db_slno = @p0", plain)
        ' The patient's pt_no equals the booking's ip_no, because Book uses one code for both.
        Scalar("UPDATE patient SET ptc_photo = 'p1.jpg' FROM dietbooking b WHERE b.db_slno = @p0 AND patient.pt_no = b.ip_no", withPhoto)
        Dim html = Site.Open()
        Dim rows = Site.Rows(html)
        Assert.Contains(plain, rows.Keys)
        Assert.Contains(withPhoto, rows.Keys)
        ' The booking without a photo is expected to show nophoto.png.
        Assert.Contains("src='../Img/nophoto.png'", html)
        Assert.Contains("src='../Img/PatientPhoto/p1.jpg'", html)
        Assert.Contains("Changeplan.png", html)
        Assert.Contains("classNVSquare", html)
        Assert.Contains("Salt &lt; 2g", html)
        Assert.Contains("value=""" & Today.ToString("dd/MM/yyyy") & """", html)
        ' The first row's figures come from Book's admission: advance 1000, settled 300, refund
        ' 200 and balance 500, each with two decimals.
        Assert.Contains("LoadPendList('" & rows.Keys.First() & "','1000.00','300.00','200.00','500.00','", html)
        Assert.Contains("$('#tblPatList tr:first-child').addClass('selectedCell')", html)
        Assert.Contains("chkCP"" type=""checkbox"" style=""left: 25px; margin-bottom: 8px;"" checked=""checked""", html)
    End Sub

    <Fact>
    Sub OpenWithApprovalWithoutDietGroupsHidesTheChangePlanBox()
        ' This flag is shared by every page load, so Finally restores 'N' for the other tests.
        Scalar("UPDATE dietparameter SET dpc_approvalwithoutdietgroup = 'Y'")
        Try
            Dim html = Site.Open()
            Assert.DoesNotContain("chkCP", html)
            Assert.DoesNotContain("Required Change Plan", html)
            Assert.Contains("hdnParamNoDietGroup"" type=""hidden"" value=""Y""", html)
        Finally
            Scalar("UPDATE dietparameter SET dpc_approvalwithoutdietgroup = 'N'")
        End Try
    End Sub

    <Fact>
    Sub ShowListsTheOutletsBookingsOfTheRange()
        ' The day is far from Today. The booking on day+2 falls outside the posted range, and the
        ' other outlet's booking is filtered out by hdnns, which leaves inRange and the stopped
        ' one.
        Dim o = NewCode(), day = New Date(2030, 5, 10)
        Dim inRange = Book(o, day), stopped = Book(o, day.AddDays(1), "Y")
        Book(o, day.AddDays(2))
        Book(NewCode(), day)
        Dim ip As String = Scalar("UPDATE patient SET ptc_ptname = 'D''Souza' FROM dietbooking b WHERE b.db_slno = @p0 AND patient.pt_no = b.ip_no RETURNING pt_no", inRange)
        Site.Open()
        Site.Fields(Site.Prefix & "txtFromdate") = "10/05/2030"
        Site.Fields(Site.Prefix & "txtTodate") = "11/05/2030"
        ' hdnns carries outlet codes wrapped in single quotes.
        Site.Fields(Site.Prefix & "hdnns") = "'" & o & "'"
        Dim delta = Site.Post("btnShow")
        Assert.Equal({inRange, stopped}, Site.Rows(delta).Keys.ToArray())
        Assert.Contains("NSOutlet();", delta)
        Assert.Contains("D&#39;Souza", delta)
        Assert.Contains("','" & ip & "','D\u0027Souza','N');", delta)
    End Sub

    <Fact>
    Sub ShowWarnsOfMissingBadOrReversedDates()
        Site.Open()
        ' Each triple is from date, to date and the expected warning. "31/02/2030" is no date,
        ' "2030-05-11" is not dd/MM/yyyy, and the last pair is reversed.
        For Each warning In {({"", "11/05/2030", "Enter Fromdate"}), ({"10/05/2030", "", "Enter Todate"}),
                             ({"31/02/2030", "11/05/2030", "Invalid From Date"}), ({"10/05/2030", "2030-05-11", "Invalid To Date"}),
                             ({"12/05/2030", "11/05/2030", "To date should be greater than from date"})}
            Site.Fields(Site.Prefix & "txtFromdate") = warning(0)
            Site.Fields(Site.Prefix & "txtTodate") = warning(1)
            Dim delta = Site.Post("btnShow")
            Assert.Contains("ShowError('Warning','" & warning(2), delta)
            ' Each warning delta is also expected to re-run SetDatePicker and re-render the date
            ' box.
            Assert.Contains("SetDatePicker();", delta)
            Assert.Contains("txtFromdate", delta)
        Next
    End Sub

    <Fact>
    Sub SaveApprovesTheCheckedBookingsOrAsksForOne()
        Dim o = NewCode()
        Dim first = Book(o, Today), second = Book(o, Today), left = Book(o, Today)
        Dim rows = Site.Rows(Site.Open())
        ' With no checkbox checked, the save only warns and writes nothing.
        Assert.Contains("ShowError('Warning','Select any item')", Site.Post("btSave"))
        ' The field names use the repeater item names that Rows found. "on" is what a browser
        ' posts for a checked box.
        Site.Fields(Site.Prefix & "RptrDietApp$" & rows(first) & "$chkApprove") = "on"
        Site.Fields(Site.Prefix & "RptrDietApp$" & rows(second) & "$chkApprove") = "on"
        Dim delta = Site.Post("btSave")
        Assert.Contains("ShowError('Info','Data updated successfully')", delta)
        Assert.Equal({"YNN", "YNN", "NNN"}, {Flags(first), Flags(second), Flags(left)})
        ' After saving, the list reloads: approved bookings drop out and the unchecked one
        ' remains.
        Assert.Contains(left, Site.Rows(delta).Keys)
        Assert.DoesNotContain(first, Site.Rows(delta).Keys)
    End Sub

    <Fact>
    Sub DietDetailComesWithTheDietGroupColumnOnlyWhenAsked()
        Dim sl = Book(NewCode(), Today)
        AddItems(sl)
        ' Parameters go under paramData. NoParamDietGroup "N" asks for the diet group column.
        Dim withGroup = Site.Method("LoadPendList", "{""paramData"":{""Dbsno"":""" & sl & """,""NoParamDietGroup"":""N""}}")
        Assert.Contains("<th style='width: 20%;'>Diet group</th>", withGroup)
        ' The first item from AddItems is in group Diabetic and stopped, so the answer is expected
        ' to include stopprocess.png; "&" in the food name comes back as &amp;.
        Assert.Contains("<td>Diabetic</td><td>Breakfast</td><td>Soft</td><td>Idli &amp; Sambar</td><td><div id='triangle-down'></div></td>", withGroup)
        Assert.Contains("stopprocess.png", withGroup)
        Dim withoutGroup = Site.Method("LoadPendList", "{""paramData"":{""Dbsno"":""" & sl & """,""NoParamDietGroup"":""Y""}}")
        Assert.DoesNotContain("Diet group", withoutGroup)
        Assert.Contains("<td>Breakfast</td><td>Soft</td><td>Idli &amp; Sambar</td>", withoutGroup)
    End Sub

    <Fact>
    Sub CancelDietCancelsAndTheListReloadsWithoutItOrAnswersFailure()
        Dim sl = Book(NewCode(), Today)
        Dim ip As String = Scalar("UPDATE dietbooking SET dbc_autorepeat = 'Y' WHERE db_slno = @p0 RETURNING ip_no", sl)
        Assert.Contains(sl, Site.Rows(Site.Open()).Keys)
        ' A "Success" answer comes with the booking cancelled and its auto-repeat off, "NYN".
        Assert.Equal("Success", Site.Method("CancelDiet", "{""paramData"":{""Dbsno"":""" & sl & """,""autorepeate"":""Y"",""ipno"":""" & ip & """}}"))
        Assert.Equal("NYN", Flags(sl))
        ' The btnForDietCancel postback reloads the list without the cancelled booking.
        Assert.DoesNotContain(sl, Site.Rows(Site.Post("btnForDietCancel")).Keys)
        ' An empty Dbsno is answered with "failure".
        Assert.Equal("failure", Site.Method("CancelDiet", "{""paramData"":{""Dbsno"":"""",""autorepeate"":""N"",""ipno"":""""}}"))
    End Sub

    <Fact>
    Sub CheckDietSessionAnswersWhetherTheSignedInOutletIsAMarkedDietaryOutlet()
        Dim user = NewCode()
        Scalar("INSERT INTO useroutlet VALUES (@p0, 'NS1', 'H1', 'DT')", user)
        ' A fresh session holds no sign-in values, so the answer is "N".
        Assert.Equal("N", Site.Method("CheckDietSession", "{}"))
        ' SignIn.axd fills this client's session, which its cookie keeps for the next call.
        Site.Open("/SignIn.axd?UserCode=" & user & "&Outletcode=NS1&HoCode=H1")
        Assert.Equal("S", Site.Method("CheckDietSession", "{}"))
        ' No useroutlet row matches NS2, so the answer goes back to "N".
        Site.Open("/SignIn.axd?UserCode=" & user & "&Outletcode=NS2&HoCode=H1")
        Assert.Equal("N", Site.Method("CheckDietSession", "{}"))
    End Sub
End Class
