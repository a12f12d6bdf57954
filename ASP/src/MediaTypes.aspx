<%@ Page Language="VB" MasterPageFile="~/myLibrary/Lib.master" AutoEventWireup="true"
    EnableEventValidation="false" ValidateRequest="false" 
    CodeBehind="myLibrary/Setups/MediaType.aspx.vb" Inherits="myLibrary_Setups_MediaType" %>

<asp:Content ContentPlaceHolderID="mainContent" runat="server">
    <table border="0" cellpadding="0" cellspacing="0" id="TABLE1" 
        
        style="background-color:MintCream;border:navy thin solid; font-family: Tahoma; font-size: 8pt;">
        
        <tr style="text-align: left;background-color:lightsteelblue; color:darkslategray">
            <td colspan="2" style="height: 25px; text-align:center; font-size: 12pt;">
                <strong>Media Types</strong></td>
        </tr>
        <tr>
            <td align="center" colspan="2" style="color: chocolate">
                <asp:Label ID="tMessage" runat="server" Visible="False" Width="100%"></asp:Label>
                <asp:HiddenField ID="hdnMedia" runat="server" />
            </td>
        </tr>
        <tr>
            <td style="text-align: left">
                Media ID:</td>
            <td style="text-align: left">
                <asp:TextBox ID="txtMediaID" runat="server" ValidationGroup="Types"></asp:TextBox>
                </td>
        </tr>
        <tr>
            <td style="text-align: left">
                <asp:RequiredFieldValidator ID="reqDesc" runat="server" 
                    ControlToValidate="txtDesc" ErrorMessage="A description is required." 
                    SetFocusOnError="True" ToolTip="The description field is required." 
                    ValidationGroup="Types">*</asp:RequiredFieldValidator>
                Description:</td>
            <td style="text-align: left">
                <asp:TextBox ID="txtDesc" runat="server" ValidationGroup="Types" 
                    Width="256px"></asp:TextBox></td>
        </tr>
       
    
        <tr>
            <td style="text-align: left">
                Default Selection:</td>
            <td style="text-align: left">
                <asp:CheckBox ID="chkDefault" runat="server" />
                </td>
        </tr>
       
        <tr>
            <td align="center" colspan="2">
                <asp:Button ID="btnSave" runat="server" 
                    OnClick="btnSave_Click" Text="Save" 
                    ValidationGroup="Types" CssClass="button" />&nbsp;&nbsp;
                </td>
        </tr>
        <tr>
            <td align="center" colspan="2">
                <asp:GridView ID="MediaList" runat="server" AutoGenerateColumns="False" 
                    DataKeyNames="MediaID" SkinID="gvLibData" 
                    OnRowDeleting="DeleteType" OnRowEditing="EditType">
                    <Columns>
                        <asp:CommandField ShowDeleteButton="True" />
                        <asp:BoundField DataField="Description" HeaderText="Description" />
                        <asp:CommandField HeaderText="Edit" ShowEditButton="True" />
                    </Columns>
                </asp:GridView>
            </td>
        </tr>
    </table>
</asp:Content>
