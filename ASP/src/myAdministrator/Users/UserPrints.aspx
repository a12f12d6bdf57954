<%@ Page Title="iCampus: User Printers" Language="VB" 
    MasterPageFile="~/myAdministrator/iAdmin.master" AutoEventWireup="true" 
    CodeBehind="UserPrints.aspx.vb" Inherits="myAdministrator_Users_UserPrints" 
    EnableViewState="true" MaintainScrollPositionOnPostBack="true"  %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" runat="server">
    <table class="admintable">
        <thead>
            <tr>
                <th colspan="2" class="headerstyle">User Printers Setting</th>
            </tr>
        </thead>
        <tbody>
            <tr>
                <td>User:</td>
                <td>
                    <asp:DropDownList ID="dopUsers" runat="server" DataTextField="UserName" 
                        DataValueField="UserID" AppendDataBoundItems="True">
                        <asp:ListItem Text="-" /></asp:DropDownList>
                </td>
            </tr>
            <tr>
                <td>Printer Name:</td>
                <td>
                    <asp:DropDownList ID="dopPrinter" runat="server" AppendDataBoundItems="True">
                        <asp:ListItem Text="-" Value="" /></asp:DropDownList>
                </td>
            </tr>
            <tr>
                <td>Network Printer:</td>
                <td>
                    <asp:TextBox ID="txtNetPrint" runat="server" Width="324px" />
                </td>
            </tr>
        </tbody>
        <tfoot>
            <tr>
                <td colspan="2" align="center">
                    <asp:Button ID="btnSave" runat="server" Text="Save" 
                        CssClass="button" OnClick="btnSave_Click" />
                    <input id="btCancel" type="button" value="Cancel" onclick="self.location='Default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>
    <br />
    <asp:GridView ID="grd" runat="server" AutoGenerateColumns="False" 
        DataKeyNames="UserID" onrowdeleting="grdDelete">
        <Columns>
            <asp:TemplateField HeaderText="User">
                <ItemTemplate>
                    <%# VelveRia.Classes.Utilities.FieldNames.UserName(Eval("UserID"))%>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="PrinterName" HeaderText="Printer" />
            <asp:TemplateField HeaderText="Delete">
                <ItemTemplate>
                    <asp:LinkButton ID="lbtDel" runat="server" CommandName="Delete" 
                        CausesValidation="False" OnClientClick="return confirm('Are you sure?')">
                        <img src="/velveRia/images/delete-icon.gif" alt="Delete" />
                    </asp:LinkButton>
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
</asp:Content>
