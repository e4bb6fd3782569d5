Imports System.Configuration

''' <summary>
''' The tests' own reach into the database that BackEnd and the web pages use: BackEnd's
''' connection-string setting, a known starting state and plain queries.
''' </summary>
Friend Module Db

    ''' <summary>One of BackEnd's settings, as its configuration gives it.</summary>
    Friend Function Setting(ByVal name As String) As String
        Dim section = CType(ConfigurationManager.GetSection("applicationSettings/WindowsApplication1.My.MySettings"), ClientSettingsSection)
        Return section.Settings.Get(name).Value.ValueXml.InnerText
    End Function

    Friend Function ConnectionString() As String
        Return Setting("DalleVik_Ban_ĐầuConnectionString")
    End Function

    ''' <summary>Runs a statement whose values are given as @p0, @p1, ... and returns its first value.</summary>
    Friend Function Scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using connection As New SqlConnection(ConnectionString())
            connection.Open()
            Using command As New SqlCommand(sql, connection)
                For i = 0 To values.Length - 1
                    command.Parameters.AddWithValue("@p" & i, values(i))
                Next
                Return command.ExecuteScalar()
            End Using
        End Using
    End Function

    Friend Function Count(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        Return CInt(Scalar("select count(*) from " & sql, values))
    End Function

    ''' <summary>No orders or bills, every table 'ready', no request flagged.</summary>
    Friend Sub Reset()
        Scalar("delete from goimon; delete from hoadon; delete from hoadon_goimon; " &
               "update GoiTT set trangthai='ready'; update AppScopeVar set varvalue='nonew' where varname in ('orderReq','BillReq')")
    End Sub

    ''' <summary>Orders dish monID for table banID in the given state and returns its IDGoiMon.</summary>
    Friend Function Order(ByVal monID As Integer, ByVal banID As Integer, ByVal trangThai As String) As Integer
        Scalar("insert into GoiMon (MonID, BanID, ThoiDiemGoi, ThoiDiemPhucVu, TrangThai) values (@p0, @p1, getdate(), getdate(), @p2)", monID, banID, trangThai)
        Return CInt(Scalar("select max(IDGoiMon) from GoiMon"))
    End Function

    Friend Function Flag(ByVal varname As String) As String
        Return CStr(Scalar("select varvalue from AppScopeVar where varname=@p0", varname))
    End Function

    Friend Function TableState(ByVal banID As Integer) As String
        Return CStr(Scalar("select trangthai from GoiTT where GoiTTID=@p0", banID))
    End Function
End Module
