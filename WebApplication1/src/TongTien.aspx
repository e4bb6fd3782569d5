<%@ Page Language="C#" AutoEventWireup="false" CodeBehind="TongTien.aspx.vb" Inherits="WebApplication1.TongTien" %>
<%-- The markup holds no code, so it is compiled as C#: Mono has no Visual Basic compiler for pages. --%>
<!DOCTYPE html>
<html>
<head>
    <meta charset="utf-8" />
    <title>Tổng tiền</title>
</head>
<body>
    <form id="form1" runat="server">
        <asp:ListBox ID="ListBox1" runat="server" DataSourceID="SqlDataSource2" DataTextField="GoiTTID" DataValueField="GoiTTID" />
        <asp:SqlDataSource ID="SqlDataSource2" runat="server" ConnectionString="<%$ ConnectionStrings:DalleVik_Ban_ĐầuConnectionString %>"
            SelectCommand="SELECT GoiTTID FROM GoiTT ORDER BY GoiTTID" />
        <asp:ImageButton ID="ImageButton1" runat="server" ImageUrl="~/Images/blank.png" AlternateText="Xem hóa đơn" />
        <asp:GridView ID="GridView1" runat="server" DataSourceID="SqlDataSource1" />
        <asp:SqlDataSource ID="SqlDataSource1" runat="server" ConnectionString="<%$ ConnectionStrings:DalleVik_Ban_ĐầuConnectionString %>"
            SelectCommand="SELECT BanID, DonGia AS TongTien FROM BackBillView WHERE TenMon = 'tong cong' ORDER BY BanID" />
    </form>
</body>
</html>
