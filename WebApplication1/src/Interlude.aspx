<%@ Page Language="C#" AutoEventWireup="false" CodeBehind="Interlude.aspx.vb" Inherits="WebApplication1.Interlude" %>
<%-- The markup holds no code, so it is compiled as C#: Mono has no Visual Basic compiler for pages. --%>
<!DOCTYPE html>
<html>
<head>
    <meta charset="utf-8" />
    <title>DalleVik</title>
</head>
<body>
    <form id="form1" runat="server">
        <asp:ImageButton ID="ImageButton1" runat="server" ImageUrl="~/Images/blank.png" AlternateText="Gọi món" />
        <asp:ImageButton ID="ImageButton3" runat="server" ImageUrl="~/Images/blank.png" AlternateText="Gọi phục vụ" />
        <asp:ImageButton ID="ImageButton2" runat="server" ImageUrl="~/Images/blank.png" AlternateText="Thanh toán" PostBackUrl="~/TongTien.aspx" />
    </form>
</body>
</html>
