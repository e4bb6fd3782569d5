<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>BackEnd's jobs, each through its form as the program creates it, against the database.</summary>
Public Class BackEndTests

    Public Sub New()
        Db.Reset()
    End Sub

    <Fact>
    Public Sub StartFillsTheFourGridsFromTheDatabaseAndWritesTheOpeningTime()
        Dim waiting = Db.Order(1, 2, "sansang")
        Db.Order(3, 1, "daxong")
        Db.Scalar("insert into HoaDon (BanID, TongTien, ThoiDiem) values (4, 25000, getdate())")
        Dim opened = Db.Count("AppScopeVar where varname='opentime'")

        Dim form = Ui.OpenBackEnd()
        Try
            Assert.Equal({waiting.ToString()}, Ui.Column(Ui.Grid(form, 1), "IDGoiMon"))
            Assert.Equal({"Phở bò"}, Ui.Column(Ui.Grid(form, 1), "TenMon"))
            Assert.Equal({"Cà phê sữa", "tong cong"}, Ui.Column(Ui.Grid(form, 2), "TenMon"))
            Assert.Equal({"20000", "20000"}, Ui.Column(Ui.Grid(form, 2), "DonGia"))
            Assert.Equal({"1", "2", "3", "4"}, Ui.Column(Ui.Grid(form, 3), "GoiTTID"))
            Assert.Equal({"25000"}, Ui.Column(Ui.Grid(form, 4), "TongTien"))
            Assert.Equal(opened + 1, Db.Count("AppScopeVar where varname='opentime'"))
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CloseWritesTheClosingTimeAndClosesTheSpeechForm()
        Dim form = Ui.OpenBackEnd()
        Dim closed = Db.Count("AppScopeVar where varname='closetime'")
        Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(f) f.GetType().Name = "frmSpeechSample")

        form.Close()

        Assert.Equal(closed + 1, Db.Count("AppScopeVar where varname='closetime'"))
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(f) f.GetType().Name = "frmSpeechSample")
    End Sub
End Class
