<%@ Page Language="vb" MasterPageFile="~/myAdministrator/iAdmin.master" MaintainScrollPositionOnPostBack="true"
 CodeBehind="Behavioral_rmks.aspx.vb" Inherits="myAdministrator_School_Behavioral_rmks" Title="Untitled Page" %>

<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="server">
    <asp:ScriptManager ID="ScriptManager1" runat="server">
    </asp:ScriptManager>
    <asp:HiddenField ID="hdnID" runat="server" />
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="Server">
    <table class="adminlist">
        <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="Behavioral Remarks Setup"></asp:Label></th></tr>
            <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" Text="Columns marked (*) are Required"></asp:Label></td></tr>
        </thead>
        <tbody>
           <tr>
                <td><asp:Label ID="lbClassCat" runat="server" Text="Remark Type:"></asp:Label></td>
                <td>
                    <asp:DropDownList ID="dopRemarkType" runat="server" AppendDataBoundItems="true" DataTextField="RemarkName" DataValueField="RemarkID" Width="225px" AutoPostBack="True" OnSelectedIndexChanged="dopRemarkType_SelectedIndexChanged">
                    <asp:ListItem text="-" Value=""></asp:ListItem>
                    </asp:DropDownList>
                     <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" ControlToValidate="dopRemarkType"
  ErrorMessage="RequiredFieldValidator" ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                </td>
            </tr>            
            <tr>
                <td><asp:Label ID="lblRemark" runat="server" Text="Remark"></asp:Label></td>
                <td>
                    <asp:TextBox ID="txtRemark" runat="server" Width="300px"></asp:TextBox>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator5" runat="server" ControlToValidate="txtRemark"
  ErrorMessage="Required" ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                </td>
            </tr>
             <tr>
                    <td><asp:Label ID="lblDef" runat="server" Text="Default?:"></asp:Label></td>
                    <td>
                        <asp:RadioButtonList ID="radDefault" runat="server"  RepeatDirection="Horizontal">
                            <asp:ListItem Text="Yes" Value="true" />
                            <asp:ListItem Text="No" Value="false" Selected="True" />
                        </asp:RadioButtonList>
                    </td>
               </tr>
            <tr>
                <td colspan="2">&nbsp;</td>
            </tr>
        </tbody>
        <tfoot>
            <tr>
                <td colspan="2">
                    <asp:Button ID="btnSave" runat="server" Text="Save" CssClass="button" ValidationGroup="Validator" OnClick="btnSave_Click" />
                    <input type="button" value="Cancel" onclick="self.location='default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>
    <p>&nbsp;</p>
    <asp:GridView ID="grd" runat="server" AutoGenerateColumns="false" DataKeyNames="DetailID" OnRowDeleting="grd_Delete">
        <Columns>
            <asp:TemplateField HeaderText="Remark Type">
                <ItemTemplate>
                    <%# VelveRia.Classes.Utilities.FieldNames.RemarkName(Eval("RemarkID"))%>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="Remark" HeaderText="Remark" />
             <asp:BoundField DataField="Defaultflg" HeaderText="Default" />

            <asp:TemplateField HeaderText="Edit">
                <ItemTemplate>
                <a href="Behavioral_rmks.aspx?RemarkID=<%# Eval("RemarkID")%>&ID=<%# Eval("DetailID")%>">
                <img src="/velveRia/images/pencil-icon.gif" alt="Edit" />
                </a>
              </ItemTemplate>
            </asp:TemplateField>
            
             <asp:TemplateField HeaderText="Delete">
                <ItemTemplate>
                    <asp:LinkButton ID="lbtnDelete" runat="server" OnClientClick="return confirm('Sure you want to delete this?')" CommandName="Delete">
                     <img src="/velveRia/images/delete-icon.gif" alt="Delete" />
                    </asp:LinkButton>
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
        
    </asp:GridView>
</asp:Content>
