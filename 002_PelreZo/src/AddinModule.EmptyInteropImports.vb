Imports ObroVik.MSO
Imports ObroVik
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop
Imports ObroVik.XL
Imports System.Runtime.InteropServices.Marshal
Imports PelreZo.Constants
Imports System.Windows.Forms.Application

Partial Public Class AddinModule
    Inherits ADXAddinModule

End Class
