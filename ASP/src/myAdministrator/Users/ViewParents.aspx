<%@ Page Title="Untitled Page" Language="VB" EnableSessionState="True" MasterPageFile="~/myAdministrator/iAdmin.master"
    AutoEventWireup="true" CodeBehind="ViewParents.aspx.vb" Inherits="myAdministrator_Users_ViewParents" %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" runat="server">
   
    <div style="width: 750px; margin: 0 auto; text-align: left; padding-top: 20px;">
        <div style="text-align: left;">
            <br />
            <span style="font-weight: bold; font-size: 20px; color: #2E6094;">Manage Parents/Children</span>
            <hr />
            Enter Parent ID or Name&nbsp;(only for filter)
            <asp:TextBox ID="txtFilter" runat="server"></asp:TextBox><asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" ControlToValidate="txtFilter" 
                ErrorMessage="RequiredFieldValidator" ValidationGroup="Filter">*</asp:RequiredFieldValidator>
              
            <asp:Button ID="btnFilter" runat="server" 
                Text="Filter" ValidationGroup="Filter" CssClass="button" 
                onclick="btnFilter_Click" />
                <asp:Button ID="btnClearFilter" runat="server" 
                Text="Clear Filter" CssClass="button" onclick="btnClearFilter_Click" />
            <br />
        </div>
        <br />
        <asp:GridView ID="grdViewAllUsers" runat="server" AutoGenerateColumns="False" AllowPaging="True"
            OnPageIndexChanging="grd_NextPage" OnRowCreated="grd_OnRow" PageSize="25">
            <Columns>
                <asp:TemplateField HeaderText="SR. No">
                    <ItemStyle Width="50px" />
                    <ItemTemplate>
                            <%# Convert.ToString(Container.DataItemIndex + 1)%>
                        </ItemTemplate>
                </asp:TemplateField>                
                <asp:BoundField DataField="UserId" HeaderText="User ID" />
                <asp:BoundField DataField="UserName" HeaderText="Name" />
                <asp:BoundField DataField="ProfileID" HeaderText="Profile" />
                <asp:BoundField DataField="LastLoginDate" HeaderText="Last Login" />
                <asp:TemplateField HeaderText="Children #">
                    <ItemTemplate>
                            <a href="ParentChildren.aspx?UserID=<%# Eval("UserId")%>"><%# VelveRia.Classes.Utilities.FieldNames.getChildrenNo(Eval("UserId"))%></a>
                        </ItemTemplate>
                </asp:TemplateField>
                <asp:TemplateField HeaderText="Children List">
                    <ItemTemplate>
                            <a href="ParentChildren.aspx?UserID=<%# Eval("UserId")%>"><img src="/velveRia/images/pencil-icon.gif" alt="Edit" /></a>
                        </ItemTemplate>
                </asp:TemplateField>
            </Columns>
        </asp:GridView>
        
    </div>
    <br />
</asp:Content>
