Imports System.Data.SqlClient 'thu vien ket noi DB Sqlserver cho Visual basic

Public Class BackEnd

    Dim sPlay As SpeechSample.frmSpeechSample
    Dim bPlayComplete As Boolean
    Dim bPrintComplete As Boolean

    Private Enum Exec 'For Print document
        OLECMDID_OPTICAL_ZOOM = 63  ' (not supported before IE5)   
    End Enum
    Private Enum ExecOpt
        OLECMDEXECOPT_DODEFAULT = 0 ' Prompt user only if appropriate for a given command.   
        OLECMDEXECOPT_PROMPTUSER = 1 ' Prompt user whenever appropriate.   
        OLECMDEXECOPT_DONTPROMPTUSER = 2 ' Do not prompt user.   
        OLECMDEXECOPT_SHOWHELP = 3 ' Prompt user only if appropriate for a given command.   
    End Enum

    'Mo ket noi ket xuat thoi gian lam viec
    Private Sub BackEnd_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closes the hidden speech form created in Load.
        sPlay.Close()
        sPlay = Nothing

        ' dong thoi gian lam viec
        TimeAttendantClose()
    End Sub

    'Nap du lieu tu DB de day ra luoi dataGridview
    Private Sub BackEnd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ViewDoanhSoTableAdapter.Fill(Me.DalleVik_Ban_ĐầuDataSet4.ViewDoanhSo)
        Me.BackBillViewTableAdapter.Fill(Me.DalleVik_Ban_ĐầuDataSet3.BackBillView)
        Me.GoiTTTableAdapter.Fill(Me.DalleVik_Ban_ĐầuDataSet2.GoiTT)
        Me.ViewGoiMonTableAdapter.Fill(Me.DalleVik_Ban_ĐầuDataSet.ViewGoiMon)
        DataGridView1.Refresh()
        DataGridView2.Refresh()
        DataGridView3.Refresh()
        DataGridView4.Refresh()

        'Mở kết nối ghi thòi điểm làm việc
        TimeAttendantOpen()

        '-----Sound
        bPrintComplete = False
        ' Starts True so nothing is waiting before the first sound is played.
        bPlayComplete = True
        ' Showing once with this form as owner creates the speech form before it is hidden. It
        ' stays hidden for Speak calls and is closed in FormClosed.
        sPlay = New SpeechSample.frmSpeechSample
        sPlay.Show(Me)
        sPlay.Hide()

    End Sub

    ' Cham vao cell nao thi cell do se'sang
    Private Sub DataGridView1_CellClick(ByVal sender As Object, _
    ByVal e As DataGridViewCellEventArgs) _
    Handles DataGridView1.CellClick


        ' phan nay code tu dong xu li, neu san' sang
        ' chay bang 1 click trong luoi vao cell' TrangThai : "sansang"
        ' khi click se hoi ka xem' mon nay xong chua?
        ' neu xong tu dong update ve db : set TrnagThai = "daxong"

        Dim rtn As MsgBoxResult

        ' Cells(4) is the order id and Cells(3) the item name.
        rtn = MsgBox("_" &
                    "Món " &
                        DataGridView1.CurrentRow.Cells(4).Value &
                        " " &
                        DataGridView1.CurrentRow.Cells(3).Value,
                     MsgBoxStyle.YesNoCancel, "Em đã làm xong món chưa?")
        If rtn = MsgBoxResult.Yes Then
            Dim connectionString As String = My.Settings.DalleVik_Ban_ĐầuConnectionString & ";Pooling=False"
            Dim sqlCommand As SqlCommand = New SqlCommand
            sqlCommand.Connection = New SqlConnection(connectionString)
            Try

                sqlCommand.Connection.Open()

                ' Cells(4) is IDGoiMon and Cells(0) is BanID, by the column order set in the
                ' designer; reordering grid columns changes what is updated.
                sqlCommand.Parameters.AddWithValue("@IDgoimon", DataGridView1.CurrentRow.Cells(4).Value)
                ' The table's BanID is used as GoiTTID, matching how DataGridView3_CellClick keys
                ' GoiTT.
                sqlCommand.Parameters.AddWithValue("@GoiTTID", DataGridView1.CurrentRow.Cells(0).Value)

                sqlCommand.CommandText = _
                    "update goimon set trangthai='daxong' , thoidiemphucvu=getdate() where IDgoimon= @IDgoimon"

                sqlCommand.ExecuteNonQuery()

                sqlCommand.CommandText = _
                    "update goiTT set trangthai='dangPV' , thoidiem=getdate() where GoiTTID= @GoiTTID"

                sqlCommand.ExecuteNonQuery()

                RefreshDataGridView1()
                RefreshDataGridView2()
                RefreshDataGridView3()
            Catch ex As Exception
                MessageBox.Show("Error executing SQL: " & ex.Message, "btnExecute_Click()")
            Finally
                sqlCommand.Connection.Close()
            End Try
        End If
    End Sub

    Private Sub RefreshDataGridView3()
        ' Any error from the fill or the scroll is skipped and the remaining steps still run. With
        ' no current cell Y is -1, and setting that as the scroll row raises an error that is
        ' skipped here.
        On Error Resume Next
        Dim rowIndex As Integer

        ' Row position is read before Fill, because the refill clears and reloads the grid. It is
        ' then clamped to the last row: current row 7 with 5 rows after refill scrolls to row 4.
        With DataGridView3.CurrentCellAddress
            rowIndex = .Y
        End With

        GoiTTTableAdapter.Fill(DalleVik_Ban_ĐầuDataSet2.GoiTT)
        DataGridView3.Refresh()

        ' scroll current row into view
        If rowIndex > DataGridView3.RowCount - 1 Then
            rowIndex = DataGridView3.RowCount - 1
        End If

        If DataGridView3.RowCount > 0 Then
            DataGridView3.FirstDisplayedScrollingRowIndex = rowIndex
        End If
    End Sub

    Private Sub RefreshDataGridView2()
        On Error Resume Next
        Dim rowIndex As Integer

        With DataGridView2.CurrentCellAddress
            rowIndex = .Y
        End With

        BackBillViewTableAdapter.Fill(DalleVik_Ban_ĐầuDataSet3.BackBillView)
        DataGridView2.Refresh()

        ' scroll current row into view
        If rowIndex > DataGridView2.RowCount - 1 Then
            rowIndex = DataGridView2.RowCount - 1
        End If

        If DataGridView2.RowCount > 0 Then
            DataGridView2.FirstDisplayedScrollingRowIndex = rowIndex
        End If
    End Sub

    Private Sub RefreshDataGridView4()
        On Error Resume Next
        Dim rowIndex As Integer

        With DataGridView4.CurrentCellAddress
            rowIndex = .Y
        End With

        ViewDoanhSoTableAdapter.Fill(DalleVik_Ban_ĐầuDataSet4.ViewDoanhSo)
        DataGridView4.Refresh()

        ' scroll current row into view
        If rowIndex > DataGridView4.RowCount - 1 Then
            rowIndex = DataGridView4.RowCount - 1
        End If

        If DataGridView4.RowCount > 0 Then
            DataGridView4.FirstDisplayedScrollingRowIndex = rowIndex
        End If
    End Sub

    ''' <summary>
    ''' Adds a new 'opentime' row on every load; rows are never updated.
    ''' </summary>
    Private Sub TimeAttendantOpen()
        Dim connectionString As String = My.Settings.DalleVik_Ban_ĐầuConnectionString & ";Pooling=False"
        Dim sqlCommand As SqlCommand = New SqlCommand
        sqlCommand.Connection = New SqlConnection(connectionString)
        sqlCommand.Connection.Open()


        'Open Timer
        sqlCommand.CommandText = _
            "insert into AppScopeVar (varname,varvalue) values ('opentime',getdate())"

        sqlCommand.ExecuteNonQuery()


        sqlCommand.Connection.Close()

    End Sub

    ''' <summary>
    ''' Adds a new 'closetime' row each time the form closes.
    ''' </summary>
    Private Sub TimeAttendantClose()
        Dim connectionString As String = My.Settings.DalleVik_Ban_ĐầuConnectionString & ";Pooling=False"
        Dim sqlCommand As SqlCommand = New SqlCommand
        sqlCommand.Connection = New SqlConnection(connectionString)
        sqlCommand.Connection.Open()

        'insert en nghi
        sqlCommand.CommandText = _
           "insert into AppScopeVar (varname,varvalue) values ('closetime',getdate())"
        sqlCommand.ExecuteNonQuery()

        sqlCommand.Connection.Close()

    End Sub

    Private Sub RefreshDataGridView1()
        On Error Resume Next
        Dim rowIndex As Integer

        With DataGridView1.CurrentCellAddress
            rowIndex = .Y
        End With

        ViewGoiMonTableAdapter.Fill(DalleVik_Ban_ĐầuDataSet.ViewGoiMon)

        DataGridView1.Refresh()

        ' scroll current row into view
        If rowIndex > DataGridView1.RowCount - 1 Then
            rowIndex = DataGridView1.RowCount - 1
        End If

        If DataGridView1.RowCount > 0 Then
            DataGridView1.FirstDisplayedScrollingRowIndex = rowIndex

        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ' Khi timer chay' thi kiem tra neu co yeu cau moi (varvalue='New')
    ' thi refresh datagridView, phat am bao va dat lai co = 'nonew'.
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick


        ' Set to 1 when either request flag was 'New'; only then is the sound played.
        Dim messCnt = 0
        Dim strOrdermess As String = "All Staffs.. Attention please..."
        Dim requestFlag As String
        Dim conn As String
        ' Unlike the other connection strings here, pooling is left on, so the poll every 5000 ms
        ' can reuse a pooled connection.
        conn = My.Settings.DalleVik_Ban_ĐầuConnectionString
        Dim myCommand As SqlCommand
        myCommand = New SqlCommand

        myCommand.Connection = New SqlConnection(conn)
        ' Stopped until this tick ends, so no tick starts while this one waits for the sound or
        ' shows an error.
        Timer1.Stop()
        Try
            myCommand.Connection.Open()

            myCommand.CommandText = ("select varvalue from AppScopeVar where varname='orderReq'    ")

            requestFlag = CType(myCommand.ExecuteScalar(), String)

            ' Trim allows for padding in the stored value.
            If Trim(requestFlag) = "New" Then
                RefreshDataGridView1()
                ' Reset after the refresh so the same request is not announced again on the next tick.
                myCommand.CommandText = ("update AppScopeVar set varvalue='nonew' where varname='orderReq'")
                myCommand.ExecuteNonQuery()
                messCnt = 1
                strOrdermess = "Reception, attention please! Customer is asking something: to drink"
            End If


            myCommand.CommandText = ("select varvalue from AppScopeVar where varname='BillReq'    ")
            requestFlag = CType(myCommand.ExecuteScalar(), String)

            ' Both flags are checked on every tick. If both are 'New', this message replaces the order
            ' message, so only one alert is spoken.
            If Trim(requestFlag) = "New" Then
                RefreshDataGridView3()
                myCommand.CommandText = ("update AppScopeVar set varvalue='nonew' where varname='BillReq'")
                myCommand.ExecuteNonQuery()
                strOrdermess = "Accounting, attention please! Customer is asking for: a bill"
                messCnt = 1
            End If


            '-----Play Sound
            If messCnt = 1 Then 'New Order present
                bPlayComplete = False
                AxWindowsMediaPlayer1.URL = "c:\cegc.mid"

                ' Waits until PlayStateChange reports state 8 and sets bPlayComplete, for at most 30
                ' seconds, as a missing or stalled sound never reports it. DoEvents keeps messages
                ' pumping so that event can arrive; Timer1 is stopped, so no other tick runs meanwhile.
                Dim playUntil As Date = Now.AddSeconds(30)
                While Not (bPlayComplete) AndAlso Now < playUntil
                    Application.DoEvents()
                    Threading.Thread.Sleep(10)
                End While

                Try
                    sPlay.Speak(strOrdermess)
                Catch ex As Exception
                    MessageBox.Show("There was an error " & vbCrLf & ex.Message, "speak error", _
                      MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Catch ex As Exception
            MessageBox.Show("Error executing SQL: " & ex.Message, "btnExecute_Click()")
        Finally
            myCommand.Connection.Close()
            Timer1.Start()
        End Try

    End Sub


    ' Mono's image cells can't format a NULL picture (a dish without one, or a table's total row)
    ' and stop the program; such cells show no picture.
    Private Sub DataGridView_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) _
    Handles DataGridView1.CellFormatting, DataGridView2.CellFormatting
        If e.Value Is DBNull.Value AndAlso e.DesiredType Is GetType(Image) Then
            e.Value = Nothing
            e.FormattingApplied = True
        End If
    End Sub

    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub

   
    Private Sub DataGridView3_CellClick(ByVal sender As Object, _
    ByVal e As DataGridViewCellEventArgs) _
    Handles DataGridView3.CellClick

        Dim total As String
        Dim rtn As MsgBoxResult
        Dim conn As String
        Dim banId As Integer

        Me.Cursor = Cursors.AppStarting

        conn = My.Settings.DalleVik_Ban_ĐầuConnectionString & ";Pooling=False"
        Dim sqlCommand As SqlCommand = New SqlCommand
        sqlCommand.Connection = New SqlConnection(conn)
        Try


            sqlCommand.Connection.Open()
            ' Cells(0) is GoiTTID, shown as "Bàn ID"; the same value is used as banid, so a GoiTT
            ' row is keyed by table number.
            banId = CInt(DataGridView3.CurrentRow.Cells(0).Value)
            ' This one @banid parameter serves every statement run on this command below,
            ' including the empty-table branch.
            sqlCommand.Parameters.AddWithValue("@banid", banId)

            'Show Total of TT table
            sqlCommand.CommandText = "select dongia from backbillview where banid=@banid and tenmon='tong cong'"

            total = CType(sqlCommand.ExecuteScalar(), String)
            ' Only a total above zero counts as an open bill; otherwise the table is marked
            ' 'bantrong'.
            If (total > 0) Then
                rtn = MsgBox("_" & "Bàn số " & banId & ", tổng cộng " & total, MsgBoxStyle.YesNoCancel, "Bàn số " & banId & "đã thanh toán?")

                If rtn = MsgBoxResult.Yes Then
                    Try
                        PrintHelpPage(banId)
                        ' Waits until PrintDocument sets bPrintComplete; DocumentCompleted only
                        ' fires while messages are pumped. The bill is printed before any of the
                        ' rows below are written.
                        While (bPrintComplete = False)
                            Application.DoEvents()
                        End While
                        ' Reset so the next bill waits for its own print.
                        bPrintComplete = False
                        'In Print Bill

                        sqlCommand.Parameters.AddWithValue("@tongtien", total)
                        sqlCommand.CommandText = _
                                "insert into hoadon (banid,tongtien,thoidiem) values (" _
                                                & "@banid, " _
                                                & "@tongtien" _
                                                & ", Getdate()) "


                        sqlCommand.ExecuteNonQuery()
                        ' @@identity is the id of the hoadon row inserted just above on this same
                        ' open connection, so this statement must follow it directly. It links
                        ' every 'daxong' item of the table to that bill, and must run before the
                        ' 'daTT' update below, or no items match.
                        sqlCommand.CommandText = "WITH hoadon_temp (idgoimon, idhoadon) AS (SELECT IDGoiMon, @@identity AS idhoadon FROM GoiMon WHERE TrangThai = 'daxong' AND BanID = " _
                                                    & "@banid ) INSERT INTO HoaDon_GoiMon SELECT idhoadon, idgoimon FROM hoadon_temp "

                        sqlCommand.ExecuteNonQuery()

                        ' Every item of the table becomes 'daTT', after the 'daxong' items were
                        ' linked to the bill.
                        sqlCommand.CommandText = "update goimon set trangthai='daTT' where banID = @banid"

                        sqlCommand.ExecuteNonQuery()

                        ' Closes the table's request, using the table number as GoiTTID.
                        sqlCommand.CommandText = "update goiTT set trangthai='daTT', thoidiem = getdate() where GoiTTID = @banid"

                        sqlCommand.ExecuteNonQuery()


                        RefreshDataGridView2()
                        RefreshDataGridView3()
                        RefreshDataGridView4()
                    Catch ex As Exception
                        MessageBox.Show("Error executing SQL: " & ex.Message, "btnExecute_Click()")
                    End Try
                   
                End If
            Else
                MsgBox("Ban trống")
                ' A table with no open total is marked empty in GoiTT.
                sqlCommand.CommandText = "update GoiTT set trangthai='bantrong' where goittid=@banid"
                sqlCommand.ExecuteNonQuery()
                RefreshDataGridView3()
            End If

        Catch ex As Exception
            MessageBox.Show("Error executing SQL: " & ex.Message, "btnExecute_Click()")

        Finally
            sqlCommand.Connection.Close()
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub DataGridView3_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellContentClick

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim strInput As String
        strInput = InputBox("Nhập mật khẩu", "Dành cho cấp Quản lý")
        ' The password is the ManagerPassword setting. Compared as .NET strings, so that with no such
        ' setting (Nothing) an empty input, as from Cancel, does not match.
        If String.Equals(strInput, My.Settings.ManagerPassword) Then
            Dim conn As String
            Dim command As SqlCommand

            Me.Cursor = Cursors.AppStarting
            conn = My.Settings.DalleVik_Ban_ĐầuConnectionString & ";Pooling=False"
            command = New SqlCommand


            command.Connection = New SqlConnection(conn)
            command.Connection.Open()


            ' Clears all orders, bills and their links, then sets every GoiTT row to 'ready'. Each
            ' statement runs on its own.
            command.CommandText = "delete  from goimon"
            command.ExecuteNonQuery()
            command.CommandText = "delete  from hoadon"
            command.ExecuteNonQuery()
            command.CommandText = "delete  from hoadon_goimon"
            command.ExecuteNonQuery()
            command.CommandText = "update GoiTT set trangthai='ready',thoidiem=getdate()"
            command.ExecuteNonQuery()

            command.Connection.Close()
            RefreshDataGridView1()
            RefreshDataGridView2()
            RefreshDataGridView3()
            RefreshDataGridView4()

            Me.Cursor = Cursors.Default
        Else
            MsgBox("Sai mật khẩu", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "BackEnd")
        End If

    End Sub

    ''' <summary>
    ''' The table number arrives as a String and is appended to the query string.
    ''' </summary>
    Private Sub PrintHelpPage(ByVal banId As String)
        'Print a Web page with the specified URL   
        Dim myWebBrowser As WebBrowser

        myWebBrowser = New WebBrowser()
        AddHandler myWebBrowser.DocumentCompleted, _
        AddressOf PrintDocument

        ' Navigate to the hoadon.aspx ASP.NET web   
        ' form; this fires the DocumentCompleted event.   
        myWebBrowser.Navigate(My.Settings.HoaDonUrl & banId)
    End Sub

    Private Sub PrintDocument(ByVal sender As Object,
        ByVal e As WebBrowserDocumentCompletedEventArgs)

        ' Print the page that just completed.   
        Dim myWebBrowser As WebBrowser

        myWebBrowser = CType(sender, WebBrowser)
        ' Print without prompting the user.
        myWebBrowser.Print()

        ' Set before Dispose; this ends the wait in DataGridView3_CellClick.
        bPrintComplete = True
        ' Dispose of the WebBrowser.
        myWebBrowser.Dispose()
    End Sub


    '------------Sound
    Private Sub AxWindowsMediaPlayer1_PlayStateChange(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles AxWindowsMediaPlayer1.PlayStateChange
        Select Case e.newState
            ' State 8 is MediaEnded.
            Case 8
                'if it's MediaEnded:
                bPlayComplete = True
        End Select
    End Sub

    Private Sub PrepareSound()
        sPlay = New SpeechSample.frmSpeechSample
    End Sub

    Private Sub AxWindowsMediaPlayer1_StatusChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxWindowsMediaPlayer1.StatusChange

    End Sub
End Class
