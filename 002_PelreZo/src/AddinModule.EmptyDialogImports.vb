Imports System.Windows
Imports ObroVik.MSO
Imports ObroVik.XL
Imports ObroVik.XL.EventArgs
Imports Microsoft.Office.Core

Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Win32
Imports PelreZo.dialog
Imports LicenceDialogs = PelreZo.dialog.licenceDialogs
Imports System.Windows.Forms

Partial Public Class AddinModule
    Inherits ObroVik.MSO.ADXAddinModule

End Class
