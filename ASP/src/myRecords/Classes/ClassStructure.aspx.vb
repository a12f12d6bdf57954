Imports VelveRia.Classes.Data
Namespace myRecords_Classes
Partial Public Class ClassStructure
    Inherits VelveRia.Classes.Utilities.BasePage
End Class
End Namespace
