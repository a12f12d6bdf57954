Option Strict On
Option Explicit On

Namespace myRecords_Classes
Partial Public Class ClassStructure

End Class
End Namespace
