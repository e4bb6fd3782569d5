<%@ Page Language="C#" AutoEventWireup="false" CodeBehind="HoaDon.aspx.vb" Inherits="WebApplication1.HoaDon" %>
<%-- The markup holds no code, so it is compiled as C#: Mono has no Visual Basic compiler for pages. --%>
<!DOCTYPE html>
<html>
<head>
    <meta charset="utf-8" />
    <title>Hóa đơn</title>
</head>
<body>
    <form id="form1" runat="server">
        Bàn số <asp:Label ID="Label1" runat="server" />
        <asp:HyperLink ID="HyperLink1" runat="server" Text="Hóa đơn" />
        <asp:GridView ID="GridView1" runat="server" DataSourceID="SqlDataSource1" />
        <asp:SqlDataSource ID="SqlDataSource1" runat="server" ConnectionString="<%$ ConnectionStrings:DalleVik_Ban_ĐầuConnectionString %>"
            SelectCommand="SELECT TenMon, DonGia FROM BackBillView WHERE BanID = @banid ORDER BY CASE TenMon WHEN 'tong cong' THEN 1 ELSE 0 END">
            <SelectParameters>
                <asp:QueryStringParameter Name="banid" QueryStringField="banid" />
            </SelectParameters>
        </asp:SqlDataSource>
        <%-- Every load flags the table's bill request for BackEnd. --%>
        <asp:SqlDataSource ID="SqlDataSource2" runat="server" ConnectionString="<%$ ConnectionStrings:DalleVik_Ban_ĐầuConnectionString %>"
            UpdateCommand="UPDATE GoiTT SET TrangThai = 'goiTT', ThoiDiem = getdate() WHERE GoiTTID = @banid">
            <UpdateParameters>
                <asp:QueryStringParameter Name="banid" QueryStringField="banid" />
            </UpdateParameters>
        </asp:SqlDataSource>
        <asp:SqlDataSource ID="SqlDataSource3" runat="server" ConnectionString="<%$ ConnectionStrings:DalleVik_Ban_ĐầuConnectionString %>"
            UpdateCommand="UPDATE AppScopeVar SET varvalue = 'New' WHERE varname = 'BillReq'" />
    </form>
</body>
</html>
