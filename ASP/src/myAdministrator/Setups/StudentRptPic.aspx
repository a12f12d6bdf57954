<%@ Page Language="VB" MasterPageFile="~/myAdministrator/iAdmin.master" AutoEventWireup="true" CodeBehind="StudentRptPic.aspx.vb" Inherits="myAdministrator_Setups_StudentRptPic" Title="Untitled Page" MaintainScrollPositionOnPostBack="true" %>

<asp:Content ID="Content1" ContentPlaceHolderID="headContent" Runat="Server">
    <asp:ScriptManager ID="ScriptManager1" runat="server"></asp:ScriptManager>
    <asp:HiddenField ID="hdnID" runat="server" />
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" Runat="Server">
    <table class="adminlist">
        <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="Student Picture on Report" /></th></tr>
            <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" Text="Columns marked (*) are Required" /></td></tr>
        </thead>
        <tbody> 
        <tr>
                    <td><asp:Label ID="lbTitle" runat="server" Text="Report:" /></td>
                    <td>
                        <asp:DropDownList ID="dopReport" runat="server" AppendDataBoundItems="True" 
                            AutoPostBack="True" DataTextField="ReportName" DataValueField="ReportName" 
                            Width="135px">
                             <asp:ListItem Text="-" Value="" />
                        </asp:DropDownList>
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator3" runat="server" 
                            ControlToValidate="dopReport" ErrorMessage="Required" 
                            ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                    </td>
                </tr>          
            <tr>
                <td><asp:Label ID="Label1" runat="server" Text="Show Picture?:"></asp:Label></td>
                    <td>
                        <asp:RadioButtonList ID="radShowPicture" runat="server" 
                            RepeatDirection="Horizontal">
                        <asp:ListItem Text="Yes" Value="true" />
                        <asp:ListItem Text="No" Value="false" Selected="True" />
                        </asp:RadioButtonList>
                    </td>
            </tr>           
            <tr>
                <td colspan="2">&nbsp;</td>
            </tr>
        </tbody>
        <tfoot>
            <tr>
                <td colspan="2">
                    <asp:Button ID="btnSave" runat="server" Text="Save" onclick="btnSave_Click" 
                        CssClass="button" ValidationGroup="Validator" />
                    <input type="button" value="Cancel" onclick="self.location='default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>
    <p>&nbsp;</p>
    <asp:GridView ID="grd" runat="server" AutoGenerateColumns="False" 
        DataKeyNames="SettingID" AllowPaging="True" PageSize="25" 
        onpageindexchanging="grd_PageIndexChanging">
        <Columns>
            <asp:BoundField DataField="ReportName" HeaderText="Report" />
            <asp:BoundField DataField="ShowPic" HeaderText="Show Picture?" />
            <asp:TemplateField>
              <ItemTemplate>
                <a href="StudentRptPic.aspx?ID=<%# Convert.ToString(Eval("SettingID")) %>&ReportName=<%# Convert.ToString(Eval("ReportName")) %>">
                <img src="/velveRia/images/pencil-icon.gif" alt="Edit" />
                </a>
              </ItemTemplate>
            </asp:TemplateField>           
        </Columns>
    </asp:GridView>
</asp:Content>
