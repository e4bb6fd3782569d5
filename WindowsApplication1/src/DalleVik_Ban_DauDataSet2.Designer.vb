'''<summary>
'''The tables' bill requests (GoiTT) that BackEnd shows in its third grid.
'''</summary>
Public Class DalleVik_Ban_ĐầuDataSet2
    Inherits Global.System.Data.DataSet

    Private tableGoiTT As GoiTTDataTable

    Public Sub New()
        MyBase.New()
        Me.tableGoiTT = New GoiTTDataTable()
        MyBase.Tables.Add(Me.tableGoiTT)
    End Sub

    Public ReadOnly Property GoiTT() As GoiTTDataTable
        Get
            Return Me.tableGoiTT
        End Get
    End Property

    Public Class GoiTTDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("GoiTT")
            Me.Columns.Add("GoiTTID", GetType(Integer))
            Me.Columns.Add("ThoiDiem", GetType(Date))
            Me.Columns.Add("TrangThai", GetType(String))
        End Sub
    End Class
End Class
