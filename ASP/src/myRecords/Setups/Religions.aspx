<%@ Page Title="Untitled Page" Language="VB" MasterPageFile="~/myRecords/iRecord.master" AutoEventWireup="true" CodeBehind="Religions.aspx.vb" Inherits="myRecords_Setups_Religions" %>
<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="Server">
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="Server">
    <h1>Religion Setup</h1>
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
                <td >Religion:</td>
                <td >
                    <asp:TextBox ID="txtReligion" runat="server"></asp:TextBox>
                    <asp:RequiredFieldValidator
                        ID="reqRel" runat="server" ControlToValidate="txtReligion" SetFocusOnError="True"
                        ErrorMessage="Required" ValidationGroup="sav">*</asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td>Sort Index:</td>
                <td>
                    <asp:TextBox ID="txtSIndex" runat="server" Width="40px"></asp:TextBox>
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
    <asp:GridView ID="grdReligion" runat="server" AutoGenerateColumns="False" 
        DataKeyNames="ID" OnRowDeleting="grdReligion_RowDeleting">
        <Columns>
            <asp:BoundField DataField="ReligionProperty" HeaderText="Religion" />
            <asp:BoundField DataField="SortOrder" HeaderText="Sort Index" />
            <asp:TemplateField HeaderText="Delete">
                <ItemTemplate>
                        <asp:LinkButton ID="LinkButton1" runat="server" 
                            CausesValidation="False" CommandName="Delete" Text="Delete" 
                            OnClientClick="return confirm('Are you Certain you want to delete this Religion?');"></asp:LinkButton>
                    </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
</asp:Content>
