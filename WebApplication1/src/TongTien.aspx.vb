Imports System.Data.SqlClient

Imports System.Web.UI.WebControls
Public Class TongTien
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Protected Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Sends the browser to HoaDon.aspx with the selected list value as banid; with nothing
    ''' selected, SelectedValue is empty, so banid arrives empty.
    ''' </summary>
    Private Sub ImageButton1_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles ImageButton1.Click
        Response.Redirect("HoaDon.aspx?banid=" + ListBox1.SelectedValue)
    End Sub
End Class
