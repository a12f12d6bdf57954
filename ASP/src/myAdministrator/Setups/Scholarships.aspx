<%@ Page Language="VB" MasterPageFile="~/myAdministrator/iAdmin.master" AutoEventWireup="true" CodeBehind="Scholarships.aspx.vb" Inherits="myAdministrator_Setups_Scholarships" %>

<asp:Content ID="Content1" ContentPlaceHolderID="headContent" Runat="Server">
    <asp:ScriptManager ID="ScriptManager1" runat="server"></asp:ScriptManager>
    <asp:HiddenField ID="hdnID" runat="server" />
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" Runat="Server">
    <table class="adminlist">
        <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="Scholarships" /></th></tr>
            <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" Text="Columns marked (*) are Required" /></td></tr>
        </thead>
        <tbody> 
            <tr> 
                <td><asp:Label ID="lblName" runat="server" Text="Name:" /></td> 
                <td> 
                    <asp:TextBox ID="txtName" runat="server" MaxLength="50" SkinID="textbox"></asp:TextBox>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" 
                        ControlToValidate="txtName" ErrorMessage="Required" SkinID="validate" 
                        ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                </td> 
            </tr>
            <tr> 
                <td><asp:Label ID="lblSponsor" runat="server" Text="Sponsor:" /></td> 
                <td> 
                    <asp:TextBox ID="txtSponsor" runat="server" MaxLength="50" SkinID="textbox"></asp:TextBox>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator3" runat="server" 
                        ControlToValidate="txtSponsor" ErrorMessage="Required" SkinID="validate" 
                        ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                </td> 
            </tr>
            <tr> 
                <td><asp:Label ID="lblSponsorAddress" runat="server" 
                        Text="Sponsor Address:" /></td> 
                <td> 
                    <asp:TextBox ID="txtSponsorAddress" runat="server" MaxLength="50" 
                        SkinID="textbox"></asp:TextBox>
                </td> 
            </tr>
            <tr> 
                <td><asp:Label ID="lblDescr" runat="server" Text="Description:" /></td> 
                <td> 
                    <asp:TextBox ID="txtDescr" runat="server" SkinID="textbox" MaxLength="300" 
                        TextMode="MultiLine" Height="75px" Width="400px"></asp:TextBox>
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
                        SkinID="button" ValidationGroup="Validator" />
                    <input type="button" value="Cancel" onclick="self.location='default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>
    <p>&nbsp;</p>
    <asp:GridView ID="grd" runat="server" AutoGenerateColumns="False" 
        DataKeyNames="ScholarshipID" 
        SkinID="gridview" Width="90%" AllowPaging="True" PageSize="25">
        <Columns>
            <asp:BoundField DataField="Name" HeaderText="Name" />
            <asp:BoundField DataField="Sponsor" HeaderText="Sponsor" />
            <asp:BoundField DataField="SponsorAddress" HeaderText="Address" />
            <asp:BoundField DataField="Descr" HeaderText="Description" />
            <asp:TemplateField>
              <ItemTemplate>
                <a href="Scholarships.aspx?ID=<%# Convert.ToString(Eval("ScholarshipID")) %>">
                <img src="/velveRia/images/pencil-icon.gif" alt="Edit" />
                </a>
              </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
</asp:Content>
