<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>BackEnd's jobs, each through its form as the program creates it, against the database.</summary>
Public Class BackEndTests

    ''' <summary>
    ''' xUnit creates a new instance per test, so Db.Reset runs before every test. Because the
    ''' assembly attribute turns off parallel runs, no two tests use the database at the same time.
    ''' </summary>
    Public Sub New()
        Db.Reset()
    End Sub

    <Fact>
    Public Sub StartFillsTheFourGridsFromTheDatabaseAndWritesTheOpeningTime()
        ' Only the sansang order may reach grid 1, and only the daxong one reaches grid 2. Grid 2
        ' shows that coffee for table 1 with its tong cong row, so both rows read 20000.
        Dim waiting = Db.Order(1, 2, "sansang")
        Db.Order(3, 1, "daxong")
        Db.Scalar("insert into HoaDon (BanID, TongTien, ThoiDiem) values (4, 25000, getdate())")
        ' This is counted before the form opens. The final assertion can then require exactly one
        ' new opentime row, written by opening.
        Dim opened = Db.Count("AppScopeVar where varname='opentime'")

        Dim form = Ui.OpenBackEnd()
        Try
            Assert.Equal({waiting.ToString()}, Ui.Column(Ui.Grid(form, 1), "IDGoiMon"))
            Assert.Equal({"Phở bò"}, Ui.Column(Ui.Grid(form, 1), "TenMon"))
            Assert.Equal({"Cà phê sữa", "tong cong"}, Ui.Column(Ui.Grid(form, 2), "TenMon"))
            Assert.Equal({"20000", "20000"}, Ui.Column(Ui.Grid(form, 2), "DonGia"))
            ' Grid 3 lists every GoiTT row, ordered by id, whether or not the table has orders.
            Assert.Equal({"1", "2", "3", "4"}, Ui.Column(Ui.Grid(form, 3), "GoiTTID"))
            Assert.Equal({"25000"}, Ui.Column(Ui.Grid(form, 4), "TongTien"))
            Assert.Equal(opened + 1, Db.Count("AppScopeVar where varname='opentime'"))
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub MarkingAnOrderedItemDoneServesItAndTheTable()
        Dim other = Db.Order(2, 3, "sansang")
        Dim done = Db.Order(1, 2, "sansang")
        Dim form = Ui.OpenBackEnd()
        Try
            ' The message checked is the confirm prompt: '_Món', then the order id and the dish
            ' name. Answering Yes lets the form go on and serve the item.
            Using answer As New DialogAnswerer("Yes")
                Ui.ClickCell(Ui.Grid(form, 1), 0, Ui.RowOf(Ui.Grid(form, 1), "IDGoiMon", done))
                Assert.Equal({"_Món " & done & " Phở bò"}, answer.Messages)
            End Using

            ' Serving sets the item to daxong with a ThoiDiemPhucVu and sets table 2 to dangPV.
            ' The item moves from grid 1 into grid 2, above table 2's total. Table 3's order stays
            ' waiting in grid 1.
            Assert.Equal(1, Db.Count("GoiMon where IDGoiMon=@p0 and TrangThai='daxong' and ThoiDiemPhucVu is not null", done))
            Assert.Equal("dangPV", Db.TableState(2))
            Assert.Equal({other.ToString()}, Ui.Column(Ui.Grid(form, 1), "IDGoiMon"))
            Assert.Equal({"Phở bò", "tong cong"}, Ui.Column(Ui.Grid(form, 2), "TenMon"))
            ' Grid 3 rows follow GoiTTID, so index 1 is table 2, the only row that changed.
            Assert.Equal({"ready", "dangPV", "ready", "ready"}, Ui.Column(Ui.Grid(form, 3), "TrangThai"))
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AnsweringNoLeavesTheOrderedItemWaiting()
        Dim waiting = Db.Order(1, 2, "sansang")
        Dim form = Ui.OpenBackEnd()
        Try
            Using answer As New DialogAnswerer("No")
                ' Row 0 is the only order. With No as the answer, nothing changes in the database,
                ' the table state or grid 1.
                Ui.ClickCell(Ui.Grid(form, 1), 0, 0)
                Assert.Single(answer.Messages)
            End Using

            Assert.Equal(1, Db.Count("GoiMon where IDGoiMon=@p0 and TrangThai='sansang'", waiting))
            Assert.Equal("ready", Db.TableState(2))
            Assert.Equal({waiting.ToString()}, Ui.Column(Ui.Grid(form, 1), "IDGoiMon"))
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SettlingATablePrintsItsBillWritesItAndClosesTheTable()
        ' Table 2 has two served items, pho and coffee, and one waiting item. The test expects the
        ' bill to be 65000. Table 1's served item must stay out of this bill.
        Dim pho = Db.Order(1, 2, "daxong")
        Dim coffee = Db.Order(3, 2, "daxong")
        Dim waiting = Db.Order(4, 2, "sansang")
        Db.Order(2, 1, "daxong")
        Dim form = Ui.OpenBackEnd()
        Try
            Dim messages As List(Of String) = Nothing
            ' Ui.Output captures standard output during the click. The WebBrowser stub prints the
            ' fetched bill page there, which is where the tong cong cell is found.
            Dim printed = Ui.Output(
                Sub()
                    Using answer As New DialogAnswerer("Yes")
                        Ui.ClickCell(Ui.Grid(form, 3), 0, Ui.RowOf(Ui.Grid(form, 3), "GoiTTID", 2))
                        messages = answer.Messages
                    End Using
                End Sub)

            Assert.Equal({"_Bàn số 2, tổng cộng 65000"}, messages)
            Assert.Contains("<td>tong cong</td><td>65000</td>", printed)
            Dim bill = Db.Scalar("select HoaDonID from HoaDon where BanID=2 and TongTien=65000")
            Assert.Equal(2, Db.Count("HoaDon_GoiMon where HoaDonID=@p0", bill))
            Assert.Equal(2, Db.Count("HoaDon_GoiMon where HoaDonID=@p0 and IDGoiMon in (@p1, @p2)", bill, pho, coffee))
            ' All three of table 2's items become daTT, the waiting one included. Yet only the two
            ' served items are linked to the bill, as the counts of 2 above show.
            Assert.Equal(3, Db.Count("GoiMon where BanID=2 and TrangThai='daTT'"))
            Assert.Equal("daTT", Db.TableState(2))
            ' After settling, grid 2 keeps only table 1's coffee and its tong cong row. Grid 4
            ' holds only the new bill.
            Assert.Equal({"1", "1"}, Ui.Column(Ui.Grid(form, 2), "BanID"))
            Assert.Equal("daTT", Ui.Column(Ui.Grid(form, 3), "TrangThai")(1))
            Assert.Equal({"65000"}, Ui.Column(Ui.Grid(form, 4), "TongTien"))
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ADatabaseErrorWhileWritingTheBillIsShown()
        Db.Order(1, 2, "daxong")
        Dim form = Ui.OpenBackEnd()
        ' The link table is renamed after the form has opened, so only the bill write fails. The
        ' first message is the confirm prompt and the second is the error. The finally restores
        ' the name so later tests see the full schema.
        Db.Scalar("alter table HoaDon_GoiMon rename to HoaDon_GoiMon_Off")
        Try
            Using answer As New DialogAnswerer("Yes")
                Ui.Output(Sub() Ui.ClickCell(Ui.Grid(form, 3), 0, Ui.RowOf(Ui.Grid(form, 3), "GoiTTID", 2)))
                Assert.Equal(2, answer.Messages.Count)
                Assert.StartsWith("Error executing SQL: ", answer.Messages(1))
            End Using
        Finally
            Db.Scalar("alter table HoaDon_GoiMon_Off rename to HoaDon_GoiMon")
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SettlingATableWithNothingServedMarksItEmpty()
        ' Table 3 has only a waiting item, so nothing is served. A single OK message appears, the
        ' table becomes bantrong, and no bill is written.
        Db.Order(1, 3, "sansang")
        Dim form = Ui.OpenBackEnd()
        Try
            Using answer As New DialogAnswerer("OK")
                Ui.ClickCell(Ui.Grid(form, 3), 0, Ui.RowOf(Ui.Grid(form, 3), "GoiTTID", 3))
                Assert.Equal({"Ban trống"}, answer.Messages)
            End Using

            Assert.Equal("bantrong", Db.TableState(3))
            Assert.Equal("bantrong", Ui.Column(Ui.Grid(form, 3), "TrangThai")(2))
            Assert.Equal(0, Db.Count("HoaDon"))
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ThePollAnnouncesNewOrdersAndBillRequests()
        Dim form = Ui.OpenBackEnd()
        Try
            ' The order is inserted after the form opened, so only the poll can bring it into grid
            ' 1. The poll sees orderReq set to New, resets it to nonew, and speaks the reception
            ' line. The speech stub writes that line to standard output, where it is captured.
            Dim ordered = Db.Order(2, 4, "sansang")
            Db.Scalar("update AppScopeVar set varvalue='New' where varname='orderReq'")
            Dim spoken = Ui.Output(Sub() Assert.True(Ui.WaitFor(Function() Ui.Column(Ui.Grid(form, 1), "IDGoiMon").Contains(ordered.ToString()), 12)))
            Assert.Equal("nonew", Db.Flag("orderReq"))
            Assert.Equal("Reception, attention please! Customer is asking something: to drink", spoken.Trim())

            ' In the second round, table 3's row is set to goiTT and BillReq is raised. The poll
            ' then refreshes grid 3 and speaks the accounting line.
            Db.Scalar("update GoiTT set TrangThai='goiTT' where GoiTTID=3; update AppScopeVar set varvalue='New' where varname='BillReq'")
            spoken = Ui.Output(Sub() Assert.True(Ui.WaitFor(Function() Ui.Column(Ui.Grid(form, 3), "TrangThai")(2) = "goiTT", 12)))
            Assert.Equal("nonew", Db.Flag("BillReq"))
            Assert.Equal("Accounting, attention please! Customer is asking for: a bill", spoken.Trim())
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub APollThatFailsShowsTheErrorAndPollsAgain()
        Dim form = Ui.OpenBackEnd()
        Try
            ' Renaming AppScopeVar makes the poll's query fail, and its error dialog is awaited.
            ' The inner finally restores the table even if the wait fails. The later order must
            ' still arrive, which shows that polling resumed after the error.
            Db.Scalar("alter table AppScopeVar rename to AppScopeVar_Off")
            Using answer As New DialogAnswerer("OK")
                Try
                    Assert.True(Ui.WaitFor(Function() answer.Messages.Count > 0, 12))
                Finally
                    Db.Scalar("alter table AppScopeVar_Off rename to AppScopeVar")
                End Try
                Assert.StartsWith("Error executing SQL: ", answer.Messages(0))
            End Using

            Dim ordered = Db.Order(2, 4, "sansang")
            Db.Scalar("update AppScopeVar set varvalue='New' where varname='orderReq'")
            Ui.Output(Sub() Assert.True(Ui.WaitFor(Function() Ui.Column(Ui.Grid(form, 1), "IDGoiMon").Contains(ordered.ToString()), 12)))
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub TheManagersPasswordEmptiesOrdersAndBillsAndReadiesEveryTable()
        Db.Order(1, 2, "sansang")
        Db.Order(3, 1, "daxong")
        ' This sets up rows that the reset must clear or ready: a waiting item, a served item, a
        ' bill with a link row, and table 2 in dangPV.
        Db.Scalar("insert into HoaDon (BanID, TongTien, ThoiDiem) values (4, 25000, getdate()); insert into HoaDon_GoiMon values (1, 1); " &
                  "update GoiTT set TrangThai='dangPV' where GoiTTID=2")
        ' The password is whatever BackEnd's settings hold; the test puts its own there, as under the
        ' test runner Mono's settings provider does not read the configuration file.
        Dim settings = GetType(WindowsApplication1.BackEnd).Assembly.GetType("WindowsApplication1.My.MySettings").GetProperty("Default").GetValue(Nothing)
        CType(settings, Configuration.SettingsBase)("ManagerPassword") = "the tests' password"
        Dim form = Ui.OpenBackEnd()
        Try
            ' The second argument is the answer given to the password prompt. Since it matches the
            ' setting placed above, GoiMon, HoaDon and HoaDon_GoiMon are emptied and every table
            ' becomes ready.
            Using answer As New DialogAnswerer("OK", "the tests' password")
                CType(form.Controls("Button1"), Button).PerformClick()
                Assert.Equal({"Nhập mật khẩu"}, answer.Messages)
            End Using

            Assert.Equal(0, Db.Count("GoiMon") + Db.Count("HoaDon") + Db.Count("HoaDon_GoiMon"))
            Assert.Equal(0, Db.Count("GoiTT where TrangThai<>'ready'"))
            Assert.Equal(0, Ui.Grid(form, 1).Rows.Count + Ui.Grid(form, 2).Rows.Count + Ui.Grid(form, 4).Rows.Count)
            Assert.Equal({"ready", "ready", "ready", "ready"}, Ui.Column(Ui.Grid(form, 3), "TrangThai"))
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AWrongPasswordChangesNothing()
        Db.Order(1, 2, "sansang")
        Dim form = Ui.OpenBackEnd()
        Try
            Using answer As New DialogAnswerer("OK", "wrong")
                CType(form.Controls("Button1"), Button).PerformClick()
                ' A wrong password shows Sai mật khẩu after the prompt. The order and grid 1 stay
                ' as they were.
                Assert.Equal({"Nhập mật khẩu", "Sai mật khẩu"}, answer.Messages)
            End Using

            Assert.Equal(1, Db.Count("GoiMon"))
            Assert.Single(Ui.Grid(form, 1).Rows)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CloseWritesTheClosingTimeAndClosesTheSpeechForm()
        Dim form = Ui.OpenBackEnd()
        ' This is counted after opening, so only the row written by closing is measured. Opening
        ' writes opentime, not closetime.
        Dim closed = Db.Count("AppScopeVar where varname='closetime'")
        ' The speech form must be open while BackEnd is open. Closing BackEnd must write closetime
        ' and close the speech form as well.
        Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(f) f.GetType().Name = "frmSpeechSample")

        form.Close()

        Assert.Equal(closed + 1, Db.Count("AppScopeVar where varname='closetime'"))
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(f) f.GetType().Name = "frmSpeechSample")
    End Sub
End Class
