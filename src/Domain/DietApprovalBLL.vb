Namespace Cylaza.Mediware.CAS.Domain
    Public Class DietApprovalBLL
        ' Bookings dated FromDate..ToDate, neither approved nor cancelled; OutletNo is "A','B" (empty for all outlets);
        ' Stopped "Y" also lists the stopped ones.
        Public Function LoadDietApprovalList(OutletNo As String, FromDate As DateTime, ToDate As DateTime, Stopped As String, x As String) As DataTable
            ' "NS1','NS2" splits to {"NS1", "NS2"}. An empty OutletNo gives an empty array, so
            ' cardinality(@p3) = 0 holds and every outlet is listed.
            Dim outlets As String() = If(OutletNo = "", New String() {}, Split(OutletNo, "','"))
            ' BETWEEN includes both dates. A booking with advance 1000, settled 300 and refund 200
            ' gets balance 1000 - 300 - 200 = 500. With @p2 = 'Y' the dbc_stop test is skipped.
            Return Query("SELECT b.db_slno, b.dbd_date, a.bdc_no, p.pt_no, p.ptc_ptname, p.ptc_photo AS patientphoto, a.ip_no," &
                         " b.dbc_dietchange, b.dbc_diettype, b.dbn_totalcalory, b.dbc_remarks, a.advance, a.settled, a.refund," &
                         " a.advance - a.settled - a.refund AS balance" &
                         " FROM dietbooking b JOIN admission a ON a.ip_no = b.ip_no JOIN patient p ON p.pt_no = a.pt_no" &
                         " WHERE b.dbd_date BETWEEN @p0::date AND @p1::date AND b.dbc_approved = 'N' AND b.dbc_cancel = 'N'" &
                         " AND (@p2 = 'Y' OR b.dbc_stop = 'N') AND (cardinality(@p3) = 0 OR b.outlet_code = ANY(@p3))" &
                         " ORDER BY b.dbd_date, b.db_slno", FromDate, ToDate, Stopped, outlets)
        End Function

        Public Function LoadDietDetl(Dbsno As String, x As String) As DataTable
            Return LoadDetail(Dbsno, "g.dgc_desc, ")
        End Function

        ' The same rows without the diet group, for approval without diet groups.
        Public Function LoadDietDetails(Dbsno As String, x As String) As DataTable
            Return LoadDetail(Dbsno, "")
        End Function

        ''' <summary>
        ''' GroupColumn is pasted into the SQL text, so it must be empty or a column followed by ",
        ''' ". The LEFT JOIN keeps items without a diet group, and those get NULL dgc_desc. CLng
        ''' throws on a non-numeric Dbsno.
        ''' </summary>
        Private Function LoadDetail(Dbsno As String, GroupColumn As String) As DataTable
            Return Query("SELECT " & GroupColumn & "s.csc_desc, t.dtc_desc, f.fic_desc, d.extra_item, d.dbc_stop, d.dcn_qty, d.dt_code" &
                         " FROM dietbookingdetail d LEFT JOIN dietgroup g ON g.dg_code = d.dg_code" &
                         " JOIN supplytime s ON s.cs_code = d.cs_code JOIN diettype t ON t.dt_code = d.dt_code" &
                         " JOIN fooditem f ON f.fi_code = d.fi_code WHERE d.db_slno = @p0 ORDER BY d.dbd_slno", CLng(Dbsno))
        End Function

        ' Cancels the booking; AutoRepeat "Y" also stops auto-repeat of the admission's bookings.
        Public Function CancelDiet(Dbsno As String, AutoRepeat As String, IpNo As String) As Boolean
            ' Both updates run in one transaction. Leaving the Using block without reaching
            ' Commit, as on an exception, disposes the transaction uncommitted, and the cancel is
            ' rolled back.
            Using con = Connect(), tran = con.BeginTransaction()
                ' False when no booking has that db_slno, and then auto-repeat is left alone.
                Dim cancelled = Command(con, "UPDATE dietbooking SET dbc_cancel = 'Y' WHERE db_slno = @p0", CLng(Dbsno)).ExecuteNonQuery() > 0
                If cancelled AndAlso AutoRepeat = "Y" Then
                    ' Clears auto-repeat on every booking of the admission, the cancelled one
                    ' included.
                    Command(con, "UPDATE dietbooking SET dbc_autorepeat = 'N' WHERE ip_no = @p0", IpNo).ExecuteNonQuery()
                End If
                tran.Commit()
                Return cancelled
            End Using
        End Function

        Public Function SaveDietApproval(ApproveList As List(Of String), Flag As String) As Boolean
            Using con = Connect()
                ' Flag is written as given. An empty list matches no row and returns False.
                Return Command(con, "UPDATE dietbooking SET dbc_approved = @p0 WHERE db_slno = ANY(@p1)",
                               Flag, ApproveList.Select(Function(s) CLng(s)).ToArray()).ExecuteNonQuery() > 0
            End Using
        End Function
    End Class
End Namespace
