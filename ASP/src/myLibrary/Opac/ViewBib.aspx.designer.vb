Option Strict On
Option Explicit On


Partial Public Class myLibrary_Opac_ViewBib
End Class
