'''<summary>
'''What the TableAdapters share: each fills its table from a view or table of the database on the
'''connection-string setting.
'''</summary>
Public MustInherit Class TableAdapterBase

    ''' <summary>
    ''' When True, which is the default, Fill empties the table before loading. Repeated fills then
    ''' replace the rows instead of adding to them. Set it False to accumulate rows across fills.
    ''' </summary>
    Public Property ClearBeforeFill() As Boolean = True

    ''' <summary>
    ''' Each call builds a new SqlDataAdapter from the query and the connection-string setting, and
    ''' returns the row count that SqlDataAdapter.Fill reports. Fill opens and closes the connection
    ''' itself, so no connection stays open between fills.
    ''' </summary>
    Protected Function Fill(ByVal dataTable As Global.System.Data.DataTable, ByVal selectCommand As String) As Integer
        If Me.ClearBeforeFill Then
            dataTable.Clear()
        End If
        Using adapter As New Global.System.Data.SqlClient.SqlDataAdapter(selectCommand, My.Settings.DalleVik_Ban_ĐầuConnectionString)
            Return adapter.Fill(dataTable)
        End Using
    End Function
End Class

Namespace DalleVik_Ban_ĐầuDataSetTableAdapters
    Public Class ViewGoiMonTableAdapter
        Inherits TableAdapterBase

        ''' <summary>
        ''' Each derived overload takes only its typed table and passes a fixed query. Overloads
        ''' leaves the protected two-argument Fill of the base reachable from here.
        ''' </summary>
        Public Overloads Function Fill(ByVal dataTable As DalleVik_Ban_ĐầuDataSet.ViewGoiMonDataTable) As Integer
            Return Fill(dataTable, "SELECT BanID, ThoiDiemGoi, Anh, TenMon, IDGoiMon FROM ViewGoiMon")
        End Function
    End Class
End Namespace

Namespace DalleVik_Ban_ĐầuDataSet2TableAdapters
    Public Class GoiTTTableAdapter
        Inherits TableAdapterBase

        Public Overloads Function Fill(ByVal dataTable As DalleVik_Ban_ĐầuDataSet2.GoiTTDataTable) As Integer
            Return Fill(dataTable, "SELECT GoiTTID, ThoiDiem, TrangThai FROM GoiTT")
        End Function
    End Class
End Namespace

Namespace DalleVik_Ban_ĐầuDataSet3TableAdapters
    Public Class BackBillViewTableAdapter
        Inherits TableAdapterBase

        Public Overloads Function Fill(ByVal dataTable As DalleVik_Ban_ĐầuDataSet3.BackBillViewDataTable) As Integer
            ' Within each BanID, the CASE key sorts the row whose TenMon is 'tong cong' (key 1)
            ' after the dish rows (key 0). Each table's total therefore follows its items; for
            ' table 1 the tests expect Cà phê sữa, then tong cong.
            Return Fill(dataTable, "SELECT BanID, DonGia, ThoiDiemPhucVu, TenMon, Anh FROM BackBillView ORDER BY BanID, CASE TenMon WHEN 'tong cong' THEN 1 ELSE 0 END")
        End Function
    End Class
End Namespace

Namespace DalleVik_Ban_ĐầuDataSet4TableAdapters
    Public Class ViewDoanhSoTableAdapter
        Inherits TableAdapterBase

        Public Overloads Function Fill(ByVal dataTable As DalleVik_Ban_ĐầuDataSet4.ViewDoanhSoDataTable) As Integer
            Return Fill(dataTable, "SELECT HoaDonID, BanID, TongTien, ThoiDiem FROM ViewDoanhSo")
        End Function
    End Class
End Namespace
