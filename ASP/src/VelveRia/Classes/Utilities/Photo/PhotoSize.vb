' Enumerates photo sizes with explicit values 1 to 4, ascending from Small to Original, so stored
' numbers map back to names.
Imports System
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Web.UI.WebControls
Imports System.Data.SqlClient
Imports System.Web.Configuration
Imports VelveRia.Classes.querystring


Namespace VelveRia.Classes.Utilities.Photo
    Public Enum PhotoSize
        Small = 1
        Medium = 2
        Large = 3
        Original = 4
    End Enum
End Namespace
