<%@ Page Language="VB" AutoEventWireup="true" MasterPageFile="~/myRecords/iRecord.master"
    CodeBehind="ClassList.aspx.vb" Inherits="myRecords_Classes_ClassList" Title="Untitled Page"
    StylesheetTheme="DefaultGrid" %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" runat="Server">
    <asp:HiddenField ID="hdnExamTypeID" runat="server" />
<table class="adminlist">
 <thead>
            <tr><th colspan="2"> <asp:Label ID="lbTable" runat="server" Text="Class List"></asp:Label></th></tr>
            <tr><td colspan="2"> <asp:Label ID="lblinform" runat="server" Text=""></asp:Label></td></tr>
        </thead>
<tbody>
<tr>
                    <td> <asp:Label ID="Label1" runat="server" Text="Class:"></asp:Label></td>
                    <td>
                        <asp:DropDownList ID="dopClass" runat="server"  AppendDataBoundItems="True"  AutoPostBack="true" 
                            DataTextField="ClassName" DataValueField="ClassID" 
                            onselectedindexchanged="dopClass_SelectedIndexChanged" Width="135px">
                            <asp:ListItem Text="-" Value=""></asp:ListItem>
                        </asp:DropDownList>
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator4" runat="server" 
                            ControlToValidate="dopClass" ErrorMessage="Required" 
                            ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                    </td>
                </tr>         
<tr>
                <td> <asp:Label ID="lblDorm" runat="server" Text="Dormitory:"></asp:Label></td>
                <td>
                    <asp:DropDownList ID="drpDorm" runat="server" DataTextField="Dormitory" DataValueField="DormID" AppendDataBoundItems="True" onselectedindexchanged="drpDorm_SelectedIndexChanged" >
                                <asp:ListItem Value="">- Not Applicable -</asp:ListItem>
                    </asp:DropDownList>
                </td>
                </tr>

</tbody>
<tfoot>
<tr>
<td colspan="2" align="center">
<asp:Button ID="btnSave" runat="server" Text="Display" CssClass="button"  
        onclick="btnSave_Click" />
&nbsp;</td>
</tr>
</tfoot>
</table>
 <p>&nbsp;</p>
<hr />
   <asp:GridView ID="grd" runat="server" 
        AutoGenerateColumns="False" onRowCreated="grd_OnRow" 
        DataKeyNames="StudentID" onpageindexchanging="grd_PageIndexChanging" AllowPaging="True" PageSize="25">
        <Columns>
            <asp:TemplateField HeaderText="No">
            <ItemTemplate>
                   <%#Convert.ToString(Container.DataItemIndex + 1,System.Globalization.CultureInfo.CurrentCulture)%>
                </ItemTemplate>
            </asp:TemplateField>
            
            <asp:BoundField HeaderText="Student ID" DataField="StudentID" />
            <asp:BoundField HeaderText="Student Name" DataField="StudentName" />
            <asp:BoundField HeaderText="Class " DataField="ClassName" />
            <asp:BoundField HeaderText="Term" DataField="TermName" />
            <asp:BoundField HeaderText="Academic Year" DataField="AcademicYear" />
            <asp:BoundField HeaderText="Dormitory" DataField="Dormitory" />
            <asp:BoundField HeaderText="Scholarship" DataField="Name" />
            <asp:BoundField HeaderText="Date Assigned" DataField="DateAssigned" DataFormatString="{0: ddd, d. MMMM (yyyy)}"/>
        </Columns>
    </asp:GridView>
</asp:Content>
