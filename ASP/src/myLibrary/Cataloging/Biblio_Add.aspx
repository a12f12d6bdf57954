<%@ Page Language="VB" MasterPageFile="~/myLibrary/Lib.master" AutoEventWireup="true" Inherits="myLibrary_Cataloging_Biblio_Add" Title="Untitled Page" Codebehind="Biblio_Add.aspx.vb" %>
<asp:Content ID="Content1" ContentPlaceHolderID="headContent" Runat="Server">
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" Runat="Server">
    <asp:HiddenField ID="hdnBibID" runat="server" />
    <asp:HiddenField ID="hdnEdit" runat="server" value="" />
    <table class="adminlist">
        <tr>
            <th colspan="2" align="left">
                Add New Bibliography
            </th>
        </tr>
        <tr>
            <td>* Type of Material:</td>
            <td>
                <asp:DropDownList ID="dopMaterialType" runat="server" DataTextField="Description" DataValueField="MediaID"></asp:DropDownList> 
            </td>
        </tr>
        <tr>
            <td>* Collection:</td>
            <td>
                <asp:DropDownList ID="dopCollection" runat="server" DataTextField="Description" DataValueField="CollectID"></asp:DropDownList>
            </td>
        </tr>
        <tr>
            <td valign="top">* Call Number:</td>
            <td>
                <table>
                    <tr>
                        <td>
                            <asp:TextBox ID="txtCallNum1" runat="server"></asp:TextBox>
                            <asp:RequiredFieldValidator ID="reqCallNum" runat="server" ControlToValidate="txtCallNum1" Text="*" ErrorMessage="Call Number is Required" ToolTip="Call Number is Required" SetFocusOnError="True" ValidationGroup="AddBiblio"></asp:RequiredFieldValidator>
                        </td>
                    </tr>
                    <tr>
                        <td><asp:TextBox ID="txtCallNum2" runat="server"></asp:TextBox></td>
                    </tr>
                    <tr>
                        <td><asp:TextBox ID="txtCallNum3" runat="server"></asp:TextBox></td>
                    </tr>
                </table>
            </td>
        </tr>
        <tr>
            <td>Show in OPAC:</td>
            <td>
                <asp:CheckBox ID="chkOpac" runat="server" Checked="True" />  
            </td>
        </tr>
        <tr>
            <th colspan="2" align="left">
                MARC Fields
            </th>
        </tr>
        <tr>
            <td>* Title:</td>
            <td>
                <asp:TextBox ID="txtTitle" runat="server" Width="352px"></asp:TextBox>
                <asp:RequiredFieldValidator ID="reqTitle" runat="server" ControlToValidate="txtTitle" Text="*" ErrorMessage="Title is Required" ToolTip="Title is Required" SetFocusOnError="True" ValidationGroup="AddBiblio"></asp:RequiredFieldValidator>
            </td>
        </tr>
        <tr>
            <td>Remainder of title:</td>
            <td>
                <asp:TextBox ID="txtTitleRem" runat="server" Width="352px"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>Statement of Responsibility, etc:</td>
            <td>
                <asp:TextBox ID="txtResStatement" runat="server" Width="352px"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>* Personal Name:</td>
            <td>
                <asp:TextBox ID="txtPersName" runat="server" Width="352px"></asp:TextBox>
                <asp:RequiredFieldValidator ID="reqPers" runat="server" ControlToValidate="txtPersName" Text="*" ErrorMessage="Field is Required" ToolTip="Field is Required" SetFocusOnError="True" ValidationGroup="AddBiblio"></asp:RequiredFieldValidator>
            </td>
        </tr>
        <tr>
            <td>Topical term or geographic Name as entry element:</td>
            <td>
                <asp:TextBox ID="txtTopicalTerm" runat="server" Width="352px"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>Edition Statement:</td>
            <td>
                <asp:TextBox ID="txtfEdStatement250a" runat="server" Width="211px"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>LC Control Number:</td>
            <td>
                <asp:TextBox ID="txtfControlNum010a" runat="server" Width="211px"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>International Standard Book Number (ISBN):</td>
            <td>
                <asp:TextBox ID="txtfISBN020a" runat="server" Width="211px"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>Library of Congress Call Number (Classification):</td>
            <td>
                <asp:TextBox ID="txtfLibCongressClass050a" runat="server" Width="211px"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>Library of Congress Call Number (Item):</td>
            <td>
                <asp:TextBox ID="txtfLibCongressItem050b" runat="server" Width="211px"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>Dewey decimal Classification Number (Classification Number):</td>
            <td>
                <asp:TextBox ID="txtfDeweyClass082a" runat="server" width="211px"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>Dewey decimal Classification Number (Edition Number):</td>
            <td>
                <asp:TextBox ID="txtfDeweyEdition0822" runat="server" width="211px"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>Place of Publication, Distribution:</td>
            <td>
                <asp:TextBox ID="txtfPubPlace260a" runat="server" Width="211px"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>Name of Publisher, Distributor:</td>
            <td>
                <asp:TextBox ID="txtfPubName260b" runat="server" Width="211px"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>Date of Publication, Distribution:</td>
            <td>
                <asp:TextBox ID="txtfPubDate260c" runat="server" Width="211px"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>Summary etc. note:</td>
            <td>
                <asp:TextBox ID="txtfSummary520a" runat="server" Width="211px" TextMode="MultiLine" Height="52px"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>Physical Description:</td>
            <td>
                <asp:TextBox ID="txtfPhysDesc300a" runat="server" Width="211px"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>Terms of availability:</td>
            <td>
                <asp:TextBox ID="txtfAvailState020c" runat="server" Width="211px"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>Purchase Price:</td>
            <td>
                <asp:TextBox ID="txtfPurPrice541h" runat="server" Width="211px"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td colspan="2" align="center">
                <asp:Button ID="btnSubmit" runat="server" Text="Submit" CssClass="button" ValidationGroup="AddBiblio" OnClick="btnSubmit_Click" />
                <input type="button" onclick="self.location='Default.aspx'" value="Cancel" class="button" />
            </td>
        </tr>
    </table>
</asp:Content>
