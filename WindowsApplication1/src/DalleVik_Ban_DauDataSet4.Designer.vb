'''<summary>
'''The bills (ViewDoanhSo) that BackEnd shows in its fourth grid.
'''</summary>
Public Class DalleVik_Ban_ĐầuDataSet4
    Inherits Global.System.Data.DataSet

    Private tableViewDoanhSo As ViewDoanhSoDataTable

    Public Sub New()
        MyBase.New()
        Me.tableViewDoanhSo = New ViewDoanhSoDataTable()
        MyBase.Tables.Add(Me.tableViewDoanhSo)
    End Sub

    Public ReadOnly Property ViewDoanhSo() As ViewDoanhSoDataTable
        Get
            Return Me.tableViewDoanhSo
        End Get
    End Property

    Public Class ViewDoanhSoDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("ViewDoanhSo")
            Me.Columns.Add("HoaDonID", GetType(Integer))
            Me.Columns.Add("BanID", GetType(Integer))
            Me.Columns.Add("TongTien", GetType(Integer))
            Me.Columns.Add("ThoiDiem", GetType(Date))
        End Sub
    End Class
End Class
