<%@ Page Title="Administrator: Cities" Language="VB" MasterPageFile="~/myAdministrator/iAdmin.master" AutoEventWireup="true" Inherits="myAdministrator_Setups_Cities" Codebehind="Cities.aspx.vb" %>
<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" Runat="Server">
    <asp:HiddenField ID="hdnCityID" runat="server" />
    <table class="adminlist">
        <thead>
            <tr><th colspan="2">Cities Setup</th></tr>
        </thead>
        <tbody>
            <tr>
                <td>City</td>
                <td>
                    <asp:TextBox ID="txtCity" runat="server"></asp:TextBox>
                </td>
            </tr>
        </tbody>
        <tfoot>
            <tr>
                <td colspan="2">
                    <asp:Button ID="btnSave" CssClass="button" runat="server" Text="Save" onclick="btnSave_Click" />
                    <input type="button" value="Cancel" onclick="self.location='default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>
    <p>&nbsp;</p>
    <asp:GridView ID="grdCities" runat="server" AutoGenerateColumns="False" 
        DataKeyNames="CityID" onrowdeleting="grd_RowDeleting" onrowcreated="grd_OnRow">
        <Columns>
            <asp:BoundField HeaderText="City" DataField="CityProperty" />
            <asp:TemplateField HeaderText="Edit">
                <ItemTemplate>
                    <a href="Cities.aspx?CityID=<%# Convert.ToString(Eval("CityID")) %>">Edit</a>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Delete">
                <ItemTemplate>
                    <asp:LinkButton ID="lbtnDelete" runat="server" 
                        OnClientClick="return confirm('Sure you want to delete this City?')" 
                        CommandName="Delete">Delete</asp:LinkButton>
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
</asp:Content>
