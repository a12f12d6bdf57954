<%@ Page Language="vb" AutoEventWireup="true" MasterPageFile="~/myFinance/Finance.master" CodeBehind="FinSignatures.aspx.vb" Inherits="myFinance_Setups_FinSignatures" %>
<asp:Content ID="Content1" ContentPlaceHolderID="headContent" Runat="Server">
    <asp:HiddenField ID="hdnID" runat="server" />
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" Runat="Server">
    <table class="adminlist">
        <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="Signature Details"></asp:Label></th></tr>            
            <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" Text="Columns marked (*) are Required"></asp:Label></td></tr>
        </thead>
        <tbody>            
        
            <tr>
                <td>Title <span class="required">*</span></td>
                <td><asp:TextBox ID="txtTitle" runat="server" Width="180px"></asp:TextBox>
                <asp:RequiredFieldValidator id="progidReq"  runat="server" ControlToValidate="txtTitle" Display="None" ValidationGroup="Validator" ErrorMessage="Please Enter Title."></asp:RequiredFieldValidator>
                </td>
           </tr>
            <tr><td>Thumbnail : </td><td>
                                <asp:Image ID="imgPreview" runat="server" ImageUrl="showSignPreview.aspx" 
                                    Height="62px" Width="152px" />
                                <asp:fileupload id="fupmain" Width="189px" runat="server" />
                                <asp:Button ID="btnUpload" runat="server" CssClass="button" Text="Upload" 
                                    onclick="btnUpload_Click" ValidationGroup="LogoValidator" />
                                <asp:Button ID="btnClear" runat="server" CssClass="button" Text="Clear" 
                                    onclick="btnClear_Click" />
                                <asp:Label ID="Label2" runat="server" ForeColor="#505050" 
                                    Text="80(W) x 90(H) pixels" Font-Size="XX-Small" />
               </td></tr>
               <tr>
                <td>Show in bill </td>
                <td>
                    <asp:RadioButtonList ID="radBill" runat="server" RepeatDirection="Vertical" 
                        Width="104px">
                        <asp:ListItem Selected="True" Value="true">True</asp:ListItem>
                        <asp:ListItem Value="false">False</asp:ListItem>
                    </asp:RadioButtonList>
                </td>
           </tr> 
            <tr>
                <td>Note </td>
                <td><asp:TextBox ID="txtNotes" runat="server" Height="81px" TextMode="MultiLine" Width="180px"></asp:TextBox></td>
           </tr>                         
               
        </tbody>
        <tfoot><tr><td colspan="2">
            <asp:Button id="btnSave"  runat="server" CssClass="button" Text="Save" 
                onclick="btnSave_Click" ValidationGroup="Validator" />
            <input type="button" value="Cancel" onclick="self.location='default.aspx'" class="button" />
        </td></tr></tfoot>
    </table>

</asp:Content>
