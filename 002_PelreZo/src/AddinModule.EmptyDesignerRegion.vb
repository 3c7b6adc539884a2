Option Explicit On
Imports System.ComponentModel
Imports ObroVik.MSO
Imports ObroVik.XL
Imports System.Drawing
Partial Public Class AddinModule
    Inherits ADXAddinModule

#Region "Designer"

#End Region

End Class
