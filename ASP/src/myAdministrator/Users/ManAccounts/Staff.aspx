<%@ Page Title="Untitled Page" Language="VB" MasterPageFile="~/myAdministrator/iAdmin.master" AutoEventWireup="true" CodeBehind="Staff.aspx.vb" Inherits="myAdministrator_Users_ManAccounts_Staff" %>

<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="Server">
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="Server">
    <asp:GridView ID="grdView" runat="server" AutoGenerateColumns="false" 
        DataKeyNames="UserId" AllowPaging="true" PageSize="40" 
        EmptyDataText="No Staff Account" onrowdeleting="grd_OnDelete" 
        onpageindexchanging="grdView_OnPage">
        <Columns>
            <asp:TemplateField HeaderText="SR. No" ItemStyle-Width="50px">
                <ItemTemplate>
                    <%#Convert.ToString(Container.DataItemIndex+1)%>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="UserId" HeaderText="Staff ID" />
            <asp:TemplateField HeaderText="Staff Name">
                <ItemTemplate>
                    <%#Convert.ToString(VelveRia.Classes.Utilities.FieldNames.TeacherName(Eval("UserID")))%>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Last Login">
                <ItemTemplate>
                    <%#Convert.ToString(Eval("LastLoginDate", "{0:dd-MMM-yyyy}"))%>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Delete" ShowHeader="false" ItemStyle-HorizontalAlign="Center">
                <ItemTemplate>
                    <asp:LinkButton ID="lbtDel" runat="server" CausesValidation="false" 
                        CommandName="Delete" OnClientClick="return confirm('Are you Sure of this?')">
                        <asp:Image ID="imDel" runat="server" ImageUrl="~/Images/delete-icon.gif" />
                    </asp:LinkButton>
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
</asp:Content>
