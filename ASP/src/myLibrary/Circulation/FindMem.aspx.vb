' Lists library members matching a card number or last name from the query string, redirecting to
' SearchMem.aspx when Card or By is absent and otherwise binding Members.Search results to
' MemberList on first load.
Imports VelveRia.Classes

Partial Class myLibrary_Circulation_FindMem
    Inherits Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then
            If Not identifiedParams() Then
                Response.Redirect("SearchMem.aspx")
                Exit Sub
            End If
            Dim cardNumber As String = Request.QueryString("Card").ToString
            Dim SearchBy As String = Request.QueryString("By").ToString
            MemberList.DataSource = searchMem(cardNumber, SearchBy)
            MemberList.DataBind()

        End If
    End Sub
    ''' <summary>
    ''' A missing key makes QueryString return Nothing, so ToString throws and this returns False;
    ''' empty values still count as present.
    ''' </summary>
    Private Function identifiedParams() As Boolean
        Try

            Dim cardNumber As String = Request.QueryString("Card").ToString
            Dim SearchBy As String = Request.QueryString("By").ToString
            Return True
        Catch
            Return False
        End Try

    End Function
    Private Function searchMem(ByVal searchVal As String, ByVal by As String) As Data.Library.Members()
        Dim Member As New Data.Library.Members
        ' Only the exact value No searches by MemberID; any other By, e.g. By=Name&Card=Smith,
        ' sets LastName to Smith instead.
        If by = "No" Then
            Member.MemberID = searchVal
        Else
            Member.LastName = searchVal
        End If
        Return Data.Library.Members.Search(Member)
    End Function
End Class
