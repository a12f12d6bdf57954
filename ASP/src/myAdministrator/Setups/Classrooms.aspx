<%@ Page Language="vb" MaintainScrollPositionOnPostBack="true" Title="Untitled Page"
    MasterPageFile="~/myAdministrator/iAdmin.master" CodeBehind="Classrooms.aspx.vb"
    Inherits="myAdministrator_Setups_Classrooms" %>
<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="server">
    <asp:ScriptManager ID="ScriptManager1" runat="server" />
    <asp:HiddenField ID="hdnID" runat="server" />
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="server">
    <table class="adminlist">
        <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="Classrooms Setup"></asp:Label></th></tr>
            <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" Text="Columns marked (*) are Required"/></td></tr>
        </thead>
        <tbody>
            <tr>
                <td><asp:Label ID="lbTitle" runat="server" Text="Title"></asp:Label></td>
                <td>
                    <asp:TextBox ID="txtTitle" runat="server" Width="182px"></asp:TextBox>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" ControlToValidate="txtTitle"
                        ErrorMessage="RequiredFieldValidator" ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td><asp:Label ID="lblDesc" runat="server" Text="Description"></asp:Label></td>
                <td>
                    <asp:TextBox ID="txtDesc" runat="server"></asp:TextBox>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" ControlToValidate="txtDesc"
                        ErrorMessage="RequiredFieldValidator" ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td><asp:Label ID="lblNoSeat" runat="server" Text="Number of Seats"></asp:Label></td>
                <td>
                    <asp:TextBox ID="txtSeats" runat="server" Text="0"></asp:TextBox>
                    <asp:RangeValidator ID="RangeValidator1" runat="server" ControlToValidate="txtSeats"
                        ErrorMessage="Error" MaximumValue="1000000" MinimumValue="0"
                        Type="Integer" ValidationGroup="Validator">*</asp:RangeValidator>
                </td>
            </tr>
            <tr>
                <td colspan="2">&nbsp;</td>
            </tr>
        </tbody>
        <tfoot>
            <tr>
                <td colspan="2">
                    <asp:Button ID="btnSave" runat="server" Text="Save" cssclass="button" ValidationGroup="Validator" OnClick="btnSave_Click" />
                    <input type="button" value="Cancel" onclick="self.location='default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>
    <p>&nbsp;</p>
    <asp:GridView ID="grd" runat="server" AutoGenerateColumns="False" 
        DataKeyNames="RoomID" AllowPaging="True" PageSize="25"
        onrowdeleting="grd_Delete" 
        onpageindexchanging="grd_PageIndexChanging">
      <Columns>
            <asp:BoundField DataField="Title" HeaderText="Classroom" />
            <asp:BoundField DataField="Descr" HeaderText="Description" />
            <asp:BoundField DataField="NoSeats" HeaderText="Number of Seats" />
            <asp:TemplateField HeaderText="Edit">
                <ItemTemplate>
                <a href="Classrooms.aspx?sID=<%#Eval("SchoolID")%>&ID=<%#Eval("RoomID") %>">
                <img src="/velveRia/images/pencil-icon.gif" alt="Edit" />
                </a>
              </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Delete">
                <ItemTemplate>
                    <asp:LinkButton ID="lbtnDelete" runat="server" OnClientClick="return confirm('Sure you want to delete this?')"
                        CommandName="Delete">
                     <img src="/velveRia/images/delete-icon.gif" alt="Delete" />
                    </asp:LinkButton>
                </ItemTemplate>
            </asp:TemplateField>
        </Columns> 
     </asp:GridView>
</asp:Content>
