<%@ Control Language="VB" AutoEventWireup="true" CodeBehind="StdPass.ascx.vb" Inherits="Controls_StdPass" %>
<asp:HiddenField ID="hdnStudentID" runat="server" />
<asp:FormView ID="fmViewPassport" runat="server" CellPadding="0"  BorderWidth="0px" 
	DataSourceID="ObjectDataSource1">
			<ItemTemplate>
					<table border="0" cellpadding="0" cellspacing="0" class="photo-frame">
						<tr>
							<td class="topx--"></td>
							<td class="top-x-"></td>
							<td class="top--x"></td>
						</tr>
						<tr>
							<td class="midx--"></td>
							<td><a href='#'>
								<img src="/velveRia/PhotoHandler.ashx?StudentID=<%#Eval("GetCurrent")%>&Size=M" style="border:4px solid white" alt='Photo of <%#Eval("GetCurrent")%>' /></a></td>
							<td class="mid--x"></td>
						</tr>
						<tr>
							<td class="botx--"></td>
							<td class="bot-x-"></td>
							<td class="bot--x"></td>
						</tr>
					</table>
					<hr />
				</ItemTemplate>
		</asp:FormView>

<asp:ObjectDataSource ID="ObjectDataSource1" runat="server" 
	OldValuesParameterFormatString="original_{0}" SelectMethod="GetCurrentPic" 
	TypeName="VelveRia.Classes.Utilities.GetUser">
	<SelectParameters>
		<asp:ControlParameter ControlID="hdnStudentID" Name="picID" PropertyName="Value" 
			Type="String" />
	</SelectParameters>
</asp:ObjectDataSource>
