Imports System.Data.SqlClient

Imports System.Web.UI.WebControls
Public Class HoaDon
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Shows the banid query-string value HTML-encoded, so the text is displayed literally
        ' rather than rendered as markup.
        Label1.Text = Server.HtmlEncode(Request.QueryString("banid"))
        HyperLink1.NavigateUrl = "/hoadon/http___www.quancafe.example_hoadon.aspx_banid=" + Request.QueryString("banid") & ".bandau"
        ' Runs both data sources' update commands on every request, postbacks included, since
        ' nothing here checks IsPostBack.
        SqlDataSource2.Update()
        SqlDataSource3.Update()
    End Sub

    Protected Sub GridView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.SelectedIndexChanged

    End Sub


End Class
