<%@ Page Language="VB" EnableEventValidation="true" MasterPageFile="~/myAdministrator/iAdmin.master" AutoEventWireup="true" CodeBehind="ClassGroup.aspx.vb" Inherits="myAdministrator_Setups_ClassGroup" Title="Untitled Page" %>
<asp:Content ID="CntHead" ContentPlaceHolderID="headContent" Runat="Server">
    <asp:hiddenfield ID="hdnID" runat="server" />
</asp:Content>

<asp:Content ID="CntMain" ContentPlaceHolderID="mainContent" Runat="Server">
    <table class="adminlist">
        <thead>
            <tr><th colspan="2"><asp:label ID="lbTable" runat="server" Text="Class Groups Setup"></asp:label></th></tr>
            <tr><td colspan="2"><asp:label ID="lblinform" runat="server" Text="Columns marked (*) are Required"></asp:label></td></tr>
        </thead>
        <tbody>
            <tr>
                <td><asp:label ID="lbTitle" runat="server" Text="* Class Group Name:"></asp:label></td>
                <td>
                    <asp:textbox ID="txtGroup" runat="server" Width="200px"></asp:textbox>
                </td>
            </tr>
            <tr>
                <td colspan="2">&nbsp;</td>
            </tr>
        </tbody>
        <tfoot>
            <tr>
                <td colspan="2">
                    <asp:button ID="btnSave" runat="server" Text="Save" CssClass="button"
                                OnClick="btnSave_Click" />
                    <input type="button" value="Cancel" onclick="self.location='default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>
    <p>&nbsp;</p>
    <asp:gridview ID="grd" runat="server" AutoGenerateColumns="False" 
            DataKeyNames="GroupID" OnRowDeleting="grd_Delete" OnRowCreated="grd_OnRow">
         <Columns>
            <asp:BoundField datafield="Description" HeaderText="Description" />
            <asp:TemplateField>
            <ItemTemplate>
                <a href="ClassGroup.aspx?sID=<%# Convert.ToString(Eval("SchoolID")) %>&ID=<%# Convert.ToString(Eval("GroupID")) %>">
                <img src="/velveRia/images/pencil-icon.gif" alt="Edit" />
                </a>
              </ItemTemplate>
            </asp:TemplateField>

            <asp:TemplateField HeaderText="Delete">
                <ItemTemplate>
                    <asp:LinkButton ID="lbtnDelete" runat="server" 
                        OnClientClick="return confirm('Sure you want to delete this?')" 
                        CommandName="Delete">
                     <img src="/velveRia/images/delete-icon.gif" alt="Delete" />
                    </asp:LinkButton>
                </ItemTemplate>
            </asp:TemplateField>
         </Columns>

    </asp:gridview>
</asp:Content>
