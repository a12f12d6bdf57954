<%@ Page Title="" Language="VB" EnableSessionState="True" MasterPageFile="~/myAdministrator/iAdmin.master"
    AutoEventWireup="true" CodeBehind="ParentChildren.aspx.vb" Inherits="myAdministrator_Users_ParentChildren" %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" runat="server">
    
    <div style="width: 750px; margin: 0 auto; text-align: left; padding-top: 20px;"
        runat="server">
        <div>
        <br />
            <span style="font-weight: bold; font-size: 20px; color: #2E6094;">Assing Parent <a href="ViewParents.aspx" style="font-size:12px">(Back to Parent(s))</a></span>
            <hr />
            
        </div>
        <table>
        <tr>
            <td>User ID</td>
            <td>
                <asp:TextBox ID="txtUserID" runat="server" Enabled="False"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>Name</td>
            <td>
                <asp:TextBox ID="txtName" runat="server" Width="250px" Enabled="False"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>Email</td>
            <td>
                <asp:TextBox ID="txtEmail" runat="server" Width="250px" Enabled="False"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td colspan="2">
                <br /><br />
            </td>
        </tr>      
        <tr>
            <td colspan="2">
                <asp:Panel ID="pnlError" runat="server" Visible="False">
                    <asp:Label ID="lblError" runat="server" ForeColor="Red"></asp:Label>
                </asp:Panel>
            </td>
        </tr>
        <tr>
            <td>Student ID</td>
            <td>
                <asp:TextBox ID="txtStudentID" runat="server"></asp:TextBox>
                <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" ControlToValidate="txtStudentID"
                    Display="Dynamic" ErrorMessage="RequiredFieldValidator">*</asp:RequiredFieldValidator>
            </td>
        </tr>
        <tr>
            <td></td>
            <td>
                <asp:Button ID="btnFind" runat="server" Text="Assign Student" CausesValidation="true" CssClass="button" OnClick="btnFind_Click" />
            </td>
        </tr>
        </table>
        <asp:GridView ID="grd" runat="server" AutoGenerateColumns="False" 
            DataKeyNames="StudentID,ParentUserID" Width="100%"
            OnPageIndexChanging="grd_PageIndexChanging" OnRowDeleting="grd_RowDeleting">
            <Columns>
                <asp:BoundField DataField="StudentID" HeaderText="Student ID" />
                <asp:TemplateField HeaderText="Student Name">
                    <ItemTemplate><%# VelveRia.Classes.Utilities.FieldNames.StudentName(Eval("StudentID"))%></ItemTemplate>
                </asp:TemplateField>
                <asp:BoundField DataField="AssignedDate" HeaderText="Assigned Date" />
                <asp:TemplateField>
                    <ItemTemplate>
                        <asp:LinkButton ID="lnkDelete" runat="server" CausesValidation="False" CommandName="Delete" OnClientClick="javascript:return confirm('Are you sure?');">Delete</asp:LinkButton>
                    </ItemTemplate>
                </asp:TemplateField>
            </Columns>
        </asp:GridView>
    </div>
    <p>
    </p>
</asp:Content>
