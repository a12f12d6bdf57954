<%@ Page Language="VB" MasterPageFile="~/myLibrary/Lib.master" AutoEventWireup="true"
    EnableEventValidation="false" ValidateRequest="false" 
    CodeBehind="myLibrary/Setups/MemberTypes.aspx.vb" Inherits="myLibrary_Setups_MemberTypes" %>

<asp:Content ContentPlaceHolderID="mainContent" runat="server">
    <table border="0" cellpadding="0" cellspacing="0" id="TABLE1" 
        
        style="background-color:MintCream;border:navy thin solid; font-family: Tahoma; font-size: 8pt;">
        
        <tr style="text-align: left;background-color:lightsteelblue; color:darkslategray">
            <td colspan="2" style="height: 25px; text-align:center; font-size: 12pt;">
                <strong>Member Types</strong></td>
        </tr>
        <tr>
            <td align="center" colspan="2" style="color: chocolate">
                <asp:Label ID="tMessage" runat="server" Visible="False" Width="100%"></asp:Label>
                <asp:HiddenField ID="hdnTypeID" runat="server" />
            </td>
        </tr>
        <tr>
            <td style="text-align: left">
                Type ID:</td>
            <td style="text-align: left">
                <asp:TextBox ID="txtTypeID" runat="server" ValidationGroup="Types"></asp:TextBox>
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
                <asp:RequiredFieldValidator ID="reqFee" runat="server" 
                    ControlToValidate="txtMaxFines" ErrorMessage="Maximum Allowable Fine is required." 
                    SetFocusOnError="True" 
                    ToolTip="The maximum allowable fine field for this member type is required." 
                    ValidationGroup="Types">*</asp:RequiredFieldValidator>
                Maximum Fines:</td>
            <td style="text-align: left">
                <asp:TextBox ID="txtMaxFines" runat="server" ValidationGroup="Types">2</asp:TextBox></td>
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
                    onclick="btnSave_Click" Text="Save" 
                    ValidationGroup="Types" CssClass="button" />&nbsp;&nbsp;
                </td>
        </tr>
        <tr>
            <td align="center" colspan="2">
                <asp:GridView ID="MemberTypeList" runat="server" AutoGenerateColumns="False" 
                    DataKeyNames="TypeID" SkinID="gvLibData" 
                    OnRowDeleting="DeleteType" OnRowEditing="EditType">
                    <Columns>
                        <asp:TemplateField ShowHeader="False">
                            <ItemTemplate>
                                <asp:LinkButton ID="LinkButton1" runat="server" CausesValidation="False" 
                                    CommandName="Select" OnClientClick="" 
                                    Text='<%# Eval("TypeID") %>'></asp:LinkButton>
                            </ItemTemplate>
                        </asp:TemplateField>
                        <asp:BoundField DataField="Description" HeaderText="Description" />
                        <asp:BoundField DataField="MaxFines" DataFormatString="{0:N}" 
                            HeaderText="Maximum Fine" />
                        <asp:CheckBoxField DataField="DefaultFlg" HeaderText="Default" 
                            ReadOnly="True" />
                        <asp:CommandField HeaderText="Edit" ShowEditButton="True" />
                        <asp:CommandField ShowDeleteButton="True" HeaderText="Delete" />
                    </Columns>
                </asp:GridView>
            </td>
        </tr>
    </table>
</asp:Content>
