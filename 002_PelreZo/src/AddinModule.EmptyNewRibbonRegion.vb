Imports ObroVik.MSO

Partial Public Class AddinModule
    Inherits ObroVik.MSO.ADXAddinModule

#Region "New Ribbon Code"

#End Region
End Class
