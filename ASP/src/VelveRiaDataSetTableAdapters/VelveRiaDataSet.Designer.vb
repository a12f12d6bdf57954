Option Strict Off
Option Explicit On

Imports System.Data.SqlClient

Namespace VelveRiaDataSetTableAdapters

    ''' <summary>
    ''' Fills the VelveRiaDataSet tables that the pages' ObjectDataSources bind to (GetData).
    ''' </summary>
    Friend Module TableAdapterFill
        Friend Function Fill(Of T As DataTable)(ByVal table As T, ByVal sql As String, ByVal schoolID As String) As T
            Using adapter As New SqlDataAdapter(sql, New VelveRia.Classes.Utilities.ConnString().ConnectString)
                If schoolID IsNot Nothing Then adapter.SelectCommand.Parameters.AddWithValue("@SchoolID", schoolID)
                adapter.Fill(table)
            End Using
            Return table
        End Function
    End Module

    ''' <summary>
    ''' Every member type with every material type, and the checkout and renewal limits set for
    ''' the pair (none where no privilege is set yet).
    ''' </summary>
    <System.ComponentModel.DataObject(True)>
    Public Class CheckoutPrivsTableAdapter
        <System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, True)>
        Public Function GetData() As VelveRiaDataSet.CheckoutPrivsDataTable
            Return Fill(New VelveRiaDataSet.CheckoutPrivsDataTable, "SELECT m.TypeID AS MemberType, m.Description AS Classification, t.MediaID, t.Description, p.ChkLimit AS Checkout_limit, p.RenLimit AS Renewal_limit " _
                        & "FROM iLibrary.MemberTypes m CROSS JOIN iLibrary.MediaTypes t LEFT JOIN iLibrary.CheckoutPriv p ON p.CheckID = m.TypeID AND p.TypeID = t.MediaID ORDER BY m.TypeID, t.MediaID", Nothing)
        End Function
    End Class

    <System.ComponentModel.DataObject(True)>
    Public Class DormitoryTableAdapter
        <System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, True)>
        Public Function GetData(ByVal Param1 As String) As VelveRiaDataSet.DormitoryDataTable
            Return Fill(New VelveRiaDataSet.DormitoryDataTable, "SELECT DormID, Dormitory, SchoolID FROM velveria.Dormitory WHERE SchoolID = @SchoolID", Param1)
        End Function
    End Class

    <System.ComponentModel.DataObject(True)>
    Public Class ScholarshipsTableAdapter
        <System.ComponentModel.DataObjectMethod(System.ComponentModel.DataObjectMethodType.Select, True)>
        Public Function GetData(ByVal Param1 As String) As VelveRiaDataSet.ScholarshipsDataTable
            Return Fill(New VelveRiaDataSet.ScholarshipsDataTable, "SELECT ScholarshipID, Name FROM velveria.Scholarships WHERE SchoolID = @SchoolID", Param1)
        End Function
    End Class

End Namespace
