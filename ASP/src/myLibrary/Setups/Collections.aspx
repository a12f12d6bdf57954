<%@ Page Title="Untitled Page" Language="vb" AutoEventWireup="true" CodeBehind="Collections.aspx.vb" Inherits="myLibrary_Setups_Collections" MasterPageFile="~/myLibrary/Lib.master" %>
<asp:Content ID="Content1" ContentPlaceHolderID="headContent" Runat="Server">
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" Runat="Server">
    <table>
        <tr>
            <td colspan="100%">
                Collection Type Setup
                <asp:Label ID="tMessage" runat="server" Visible="False"></asp:Label>
                <asp:HiddenField id="hdnCollectID" runat="server" />
            </td>
        </tr>
        <tr>
            <td>Collection ID:</td>
            <td>
                <asp:TextBox ID="txtCollectID" runat="server" ></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>* Description:</td>
            <td>
                <asp:TextBox ID="txtDesc" runat="server" Width="257px"></asp:TextBox>
                <asp:RequiredFieldValidator ID="reqDesc" runat="server" 
                    ErrorMessage="Description expected" ControlToValidate="txtDesc" 
                    SetFocusOnError="True" ValidationGroup="CollType">*</asp:RequiredFieldValidator>
            </td>
        </tr>
        <tr>
            <td>* Days Due:</td>
            <td>
                <asp:TextBox ID="txtDaysDue" runat="server" Width="38px"></asp:TextBox>
                <asp:RequiredFieldValidator ID="reqDays" runat="server" 
                    ErrorMessage="Days Due expected" ControlToValidate="txtDaysDue" 
                    SetFocusOnError="True" ValidationGroup="CollType">*</asp:RequiredFieldValidator>
            &nbsp;days</td>
        </tr>
        <tr>
            <td>* Daily Late fee:</td>
            <td>
                <asp:TextBox ID="txtDailyFee" runat="server"></asp:TextBox>
                <asp:RequiredFieldValidator ID="reqFee" runat="server" 
                    ErrorMessage="Daily late fee expected" ControlToValidate="txtDailyFee" 
                    SetFocusOnError="True" ValidationGroup="CollType">*</asp:RequiredFieldValidator>
            </td>
        </tr>
        <tr>
            <td>Default Flag:</td>
            <td>
                <asp:CheckBox ID="chkDefault" runat="server" Checked="false"/>
            </td>
        </tr>
        <tr>
            <td>
                &nbsp;
            </td>
            <td>
                <asp:Button ID="btnSave" runat="server" Text="Save" ValidationGroup="CollType" 
                    CssClass="button" onclick="btnSave_Click"/>
            </td>
        </tr>
    </table>
    <br />
    <asp:GridView ID="CollectionList" runat="server" SkinID="gvlibData" 
        AutoGenerateColumns="False" CellPadding="4" 
        DataKeyNames="CollectID" 
            onrowediting="EditType" onrowdeleting="DeleteType">
        <Columns>

            <asp:BoundField DataField="CollectID" HeaderText="Collection ID" />
            <asp:BoundField DataField="Description" HeaderText="Description" />
            <asp:BoundField DataField="DaysDue" HeaderText="Days Due Back" />
            <asp:BoundField DataField="DayFine" HeaderText="Daily Late Fee" />
            <asp:BoundField DataField="Defaultflg" HeaderText="Default" />
            <asp:TemplateField HeaderText="Edit">
                <ItemTemplate>
                    <asp:LinkButton ID="LinkButton2" runat="server" CausesValidation="False" CommandName="Edit" >
                    <asp:Image ID="ImgEdit" ImageUrl="~/Images/pencil-icon.gif" 
                            runat="server" />
                    </asp:LinkButton>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Delete">
                <ItemTemplate>
                    <asp:LinkButton ID="LinkButton1" runat="server" CausesValidation="False" 
                        CommandName="Delete" 
                        OnClientClick="return confirm('Are you certain you want to delete this Collection Type?\nDelete will not be possible if the Collection has an associated Bibliography!');">
                    <asp:Image ID="ImgDelete" ImageUrl="~/Images/delete-icon.gif" 
                            runat="server" />
                    </asp:LinkButton>
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <br />
</asp:Content>
