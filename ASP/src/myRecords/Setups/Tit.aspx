<%@ Page Title="Untitled Page" Language="VB" MasterPageFile="~/myRecords/iRecord.master" AutoEventWireup="true"
    CodeBehind="Tit.aspx.vb" Inherits="myRecords_Setups_Tit" %>
<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="Server">
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="Server">
    <h1>Title Setup</h1>
    <table class="contentTable">
        <thead></thead>
        <tbody>
        <tr>
                 <td colspan="2">           
                     <br />     
            </td>
           </tr>
            <tr>
                <td>&nbsp;</td>
                <td>
                    &nbsp;</td>
            </tr>
            <tr>
                <td >Title:</td>
                <td >
                    <asp:TextBox ID="txtTitle" runat="server"></asp:TextBox>
                    <asp:RequiredFieldValidator
                        ID="reqTit" runat="server" ControlToValidate="txtTitle" SetFocusOnError="True"
                        ErrorMessage="Required" ValidationGroup="sav">*</asp:RequiredFieldValidator>
                </td>
            </tr>
        </tbody>
        <tfoot>
            <tr>
                <td colspan="2">
                    <asp:Button ID="btnSave" runat="server" Text="Save" CssClass="button" 
                        ValidationGroup="sav" OnClick="btnSave_Click" />
                    <input type="button" value="Cancel" onclick="self.location='default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>
    <p>&nbsp;</p>
    <asp:GridView ID="grd" runat="server" AutoGenerateColumns="False" 
        DataKeyNames="Title" OnRowDeleting="grd_RowDeleting">
        <Columns>
            <asp:BoundField DataField="Title" HeaderText="Title" />
            <asp:TemplateField HeaderText="Delete">
                <ItemTemplate>
                        <asp:LinkButton ID="LinkButton1" runat="server" 
                            CausesValidation="False" CommandName="Delete" Text="Delete" 
                            OnClientClick="return confirm('Are you Certain you want to delete this Title?');"></asp:LinkButton>
                    </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
</asp:Content>
