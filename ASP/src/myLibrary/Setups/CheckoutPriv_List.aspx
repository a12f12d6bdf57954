<%@ Page Title="Untitled Page" Language="VB" MasterPageFile="~/myLibrary/Lib.master" AutoEventWireup="true" CodeBehind="CheckoutPriv_List.aspx.vb" Inherits="myLibrary_Setups_CheckoutPriv_List" %>
<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="server">
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="server">
    <br />
    <asp:GridView ID="CheckPrivList" runat="server" SkinID="gvlibData" AutoGenerateColumns="False" CellPadding="4" DataKeyNames="MediaID,MemberType" DataSourceID="objCheckoutPrivs">
        <Columns>
            <asp:BoundField DataField="MemberType" HeaderText="Member Type" />
            <asp:BoundField DataField="Description" HeaderText="Material Type" />
            <asp:BoundField DataField="Classification" HeaderText="Member Classification" />
            <asp:BoundField DataField="Checkout_Limit" HeaderText="Checkout Limit" />
            <asp:BoundField DataField="Renewal_Limit" HeaderText="Renewal Limit" />
            <asp:TemplateField HeaderText="Edit">
                <ItemTemplate>
                   <a href="CheckoutEdit.aspx?TypeID=<%# Eval("MediaID")%>&ChargeID=<%# Eval("MemberType")%>">
                    <asp:Image ID="ImgEdit" runat="server" ImageUrl="~/Images/pencil-icon.gif" />
                   </a>
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <asp:ObjectDataSource ID="objCheckoutPrivs" runat="server" OldValuesParameterFormatString="original_{0}" SelectMethod="GetData" TypeName="VelveRiaDataSetTableAdapters.CheckoutPrivsTableAdapter">
    </asp:ObjectDataSource>
    <br />
</asp:Content>
