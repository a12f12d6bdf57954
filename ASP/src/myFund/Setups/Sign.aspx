<%@ Page Language="VB" MasterPageFile="~/myFund/iFund.master" AutoEventWireup="true" CodeBehind="Sign.aspx.vb" Inherits="myFund_Setups_Sign" Title="Untitled Page" %>

<%@ Register assembly="System.Web.Extensions, Version=1.0.61025.0, Culture=neutral, PublicKeyToken=31bf3856ad364e35" namespace="System.Web.UI" tagprefix="asp" %>
<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="Server">
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="Server">
     <table class="newadmin">
     <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="Setup Signature on Bill"></asp:Label></th></tr>            
            <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" Text="Columns marked (*) are Required"></asp:Label></td></tr>
        </thead>
        <tr>
            <td>Title</td>
            <td><asp:TextBox ID="txtTitle" runat="server" Width="250px"></asp:TextBox>
            <asp:RequiredFieldValidator ID="progidReq" runat="server" 
                    ControlToValidate="txtTitle" ErrorMessage="signature title required." 
                    ToolTip="Signature title is required." ValidationGroup="AddTemplate">*</asp:RequiredFieldValidator>
            </td>
        </tr>           
        <tr>
            <td>Preview Signature</td>
            <td>
                <asp:Image ID="imgPreview" runat="server" />
                <asp:FileUpload ID="fupmain" runat="server" />
&nbsp;
                <asp:Button ID="btnUpload" runat="server" Text="Upload" Width="57px" 
                    CssClass="button" onclick="btnUpload_Click" />
                <asp:Button ID="btnClear" runat="server" Text="Clear" CssClass="button" 
                    onclick="btnClear_Click" />
            </td>
        </tr>      
        
        <tr>
                <td><asp:Label ID="Label2" runat="server" Text="Show on Bill?:"></asp:Label></td>
                    <td>
                        <asp:RadioButtonList ID="radBill" runat="server" 
                            RepeatDirection="Horizontal">
                        <asp:ListItem Text="Yes" Value="true" Selected="True"></asp:ListItem>
                        <asp:ListItem Text="No" Value="false"></asp:ListItem>
                        </asp:RadioButtonList>
                    </td>
            </tr>  
        <tr>
            <td>Description</td>
            <td>
                <asp:TextBox ID="txtNotes" runat="server" Height="77px" TextMode="MultiLine" 
                    Width="348px"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td align="right" colspan="2">
                <asp:Button ID="btnSave" runat="server" Text=" Save " 
                    ValidationGroup="AddTemplate" CssClass="button" onclick="btnSave_Click" />
                <input type="button" value="Cancel" onclick="self.location='Default.aspx'" Class="button"/>
            </td>
        </tr>
    </table>
    <br />
</asp:Content>
