<%@ Page Language="VB" AutoEventWireup="false" CodeFile="importfailures.aspx.vb" Inherits="hosts_hosts_importfailures" ViewStateEncryptionMode="Always" %>

<!DOCTYPE html>

<html xmlns="http://www.w3.org/1999/xhtml">
<head id="Head1" runat="server">
    <link href="~/App_Themes/stylesheet-8000.css" rel="stylesheet" type="text/css" />
    <link href="~/App_Themes/Menu.Metro.css" rel="stylesheet" type="text/css" />
<script type="text/javascript" src="/App_JScript/jquery-1.9.1.min.js"></script>
<script type="text/javascript" src="/App_JScript/cs_library-8000.min.js"></script>
<title></title>
    <asp:Literal ID="litHead" runat="server" />
    <telerik:RadCodeBlock runat="server">
        <style type="text/css">
            /**********Generic Metro Skin***************/      
            html .RadGrid_Metro .rgActionButton
            {
                background-image: url('<%= Telerik.Web.SkinRegistrar.GetWebResourceUrl(Page, GetType(Telerik.Web.UI.RadGrid), "Telerik.Web.UI.Skins.Metro.Common.radActionsSprite.png") %>');
            }
         
            /**********Black Metro Skin***************/ 
            .black.metro .rgRow td, 
            .black.metro .rgAltRow td, 
            .black.metro .rgSelectedRow td 
            {
                border-color: #616161;
            }
        </style>
    </telerik:RadCodeBlock>
</head>
<body>
    <form id="form1" runat="server">
    <telerik:RadScriptManager ID="RadScriptManager1" runat="server" AsyncPostBackTimeout="3600"></telerik:RadScriptManager>
    <telerik:RadAjaxManager ID="RadAjaxManager1" runat="server" AsyncPostBackTimeout="3600">
        <AjaxSettings>
            <telerik:AjaxSetting AjaxControlID="RadGrid1">
                <UpdatedControls>
                    <telerik:AjaxUpdatedControl ControlID="RadGrid1" />
                </UpdatedControls>
            </telerik:AjaxSetting>
        </AjaxSettings>
    </telerik:RadAjaxManager>
     <div id="outerPageContainer" class="outerPageContainer">
        <telerik:RadAjaxPanel ID="MainPanel" runat="server" Width="100%" Height="100%" CssClass="mainPanel">
        <div id="innerPageContainer" class="innerPageContainer" style="overflow: visible;">
            <div id="paddingContainer" class="paddingContainer">
         <div class="title"><asp:Image ID="Image2" runat="server" ImageUrl="~/images/black-hosts-16.png" ImageAlign="Baseline" />&nbsp;Import Errors Encountered</div> 
    <div class="line" style="width: 250px;"></div>  
        <telerik:RadCodeBlock ID="RadCodeBlock1" runat="server">
        <table border="0" cellpadding="0" cellspacing="0">
      <tr>
        <td>Please note that '<%=HttpUtility.HtmlEncode(Request.QueryString("Failures"))%>' errors were encountered during the import, and '<%=HttpUtility.HtmlEncode(Request.QueryString("Successes"))%>' successful records were added. <br /><br />
        To review the errors, please see the table below for detail.<br /><br /><br /></td>
      </tr>
      </table>
      </telerik:RadCodeBlock>
     <telerik:RadGrid ID="RadGrid1" runat="server" AllowPaging="True" AllowSorting="True" ShowStatusBar="true" Skin="Metro" AutoGenerateColumns="False" AllowColumnResize="True" PageSize="10">
        <MasterTableView AllowFilteringByColumn="False" PagerStyle-Mode="Advanced">
            <Columns>
                <telerik:GridTemplateColumn DataField="ImportDate" UniqueName="ImportDate" SortExpression="ImportDate" HeaderText="Date" DataType="System.DateTime">
                    <ItemTemplate>
                        <%# System.Web.HttpUtility.HtmlEncode(Eval("ImportDate"))%>
                    </ItemTemplate>
                    <ItemStyle />
                </telerik:GridTemplateColumn>

                <telerik:GridTemplateColumn DataField="ImportTable" UniqueName="ImportTable" SortExpression="ImportTable" HeaderText="Table" DataType="System.String">
                    <ItemTemplate>
                        <%# System.Web.HttpUtility.HtmlEncode(Eval("ImportTable"))%>
                    </ItemTemplate>
                    <ItemStyle />
                </telerik:GridTemplateColumn>

                <telerik:GridTemplateColumn DataField="Description" UniqueName="Description" SortExpression="Description" HeaderText="Description" DataType="System.String">
                    <ItemTemplate>
                        <%# System.Web.HttpUtility.HtmlEncode(Eval("Description"))%>
                    </ItemTemplate>
                    <ItemStyle />
                </telerik:GridTemplateColumn>

            </Columns>
        </MasterTableView>
          <GroupingSettings CaseSensitive="false" />
         <ClientSettings AllowColumnsReorder="True" ReorderColumnsOnClient="False" ColumnsReorderMethod="Reorder" EnableRowHoverStyle="true">
                    <Selecting AllowRowSelect="False" />
                    <Resizing AllowResizeToFit="True" AllowColumnResize="true" AllowRowResize="false" ResizeGridOnColumnResize="false" ClipCellContentOnResize="false" EnableRealTimeResize="false" />
                </ClientSettings>
        <FilterMenu Skin="Metro" EnableTheming="true">
                <CollapseAnimation Duration="200" Type="OutQuint" />
            </FilterMenu>
    </telerik:RadGrid>
    <div style="margin-top: 8px;">
    <asp:LinkButton ID="ContinueButton" runat="server" CssClass="stLink" CausesValidation="False">Continue</asp:LinkButton>
    </div>
    </div>
            </div>
        </telerik:RadAjaxPanel>
    </div>
    </form>
</body>
</html>
