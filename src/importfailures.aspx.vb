' Shows import errors in a Telerik grid and sends the user on to the hosts list. The first request
' checks the session, adds shared styling and applies saved grid settings, the grid fetches its
' rows through its data-source event, and its filter menu is trimmed at initialisation.
Imports System
Imports System.Data.SqlClient
Imports System.Linq
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Telerik.Web.UI
Imports Passwordstate

Partial Class hosts_hosts_importfailures
    Inherits System.Web.UI.Page  

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Postbacks from the grid's own paging, sorting or filtering skip this setup.
        If Not Page.IsPostBack Then
            Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)

            litHead.Text = Environment.NewLine + Common.ReturnCSSStyling()

            GridSetting.LoadGridSettings("ImportErrors", CStr(Session("ScreenResolution")), RadGrid1)
        End If
    End Sub

    Protected Sub RadGrid1_NeedDataSource(ByVal source As Object, ByVal e As GridNeedDataSourceEventArgs) Handles RadGrid1.NeedDataSource
        ' The grid raises this whenever it needs rows, so the query reruns on each rebind.
        RadGrid1.DataSource = Common.QueryImportErrors(New String() {})
    End Sub

    Private Sub RadGrid1_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadGrid1.Init        
        Dim FilterMenu As GridFilterMenu = RadGrid1.FilterMenu

        Dim i As Integer = 0
        ' The index advances only when an item is kept, because RemoveAt shifts later items down;
        ' removing item 3 moves item 4 into slot 3, which is checked next.
        While i < FilterMenu.Items.Count
            If FilterMenu.Items(i).Text = "NoFilter" Or FilterMenu.Items(i).Text = "Contains" Or FilterMenu.Items(i).Text = "DoesNotContain" Or FilterMenu.Items(i).Text = "StartsWith" Or FilterMenu.Items(i).Text = "EndsWith" Or FilterMenu.Items(i).Text = "EqualTo" Or FilterMenu.Items(i).Text = "NotEqualTo" Or FilterMenu.Items(i).Text = "GreaterThan" Or FilterMenu.Items(i).Text = "LessThan" Or FilterMenu.Items(i).Text = "GreaterThanOrEqualTo" Or FilterMenu.Items(i).Text = "LessThanOrEqualTo" Then
                i += 1
            Else
                FilterMenu.Items.RemoveAt(i)
            End If
        End While        
    End Sub

    Protected Sub ContinueButton_Click(sender As Object, e As EventArgs) Handles ContinueButton.Click
        Response.Redirect("/hosts/viewhosts.aspx")
    End Sub
End Class
