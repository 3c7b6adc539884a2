' Lets the user pick a single destination cell in Excel and refreshes the variance labels when a
' scenario column count changes. The destination handler brings the Excel window showing the
' active workbook to the front and hides the form. It then asks Excel for a range, rejects any
' selection that is not exactly one cell, and stores a sheet-qualified A1 address in TxtDest. The
' four scenario spinners share one behaviour: each appends the labels from PopulateCheckedListBox
' to CheckedListBoxVariances.
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports NLog
Imports VelbenoSharedObjects
#If Office_version <> "Office2013" Then
Imports ObroVik.MSO
#End If

Partial Public Class FrmTableCreator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One logger is shared by every instance; the handlers log exceptions here instead of letting
    ''' them reach the form.
    ''' </summary>
    Private Shared ReadOnly Log As Logger = NLog.LogManager.GetCurrentClassLogger()


    Private Sub BtnDestAdd_Click(sender As Object, e As EventArgs) Handles BtnDestAdd.Click
        Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim xlWb As Excel.Workbook = Nothing
        Dim xlDest As Excel.Range = Nothing
        Dim xlWsDest As Excel.Worksheet = Nothing
        Dim xlAreas As Excel.Areas = Nothing
        Dim rngCols As Excel.Range = Nothing
        Dim rngRows As Excel.Range = Nothing

        Try

            xlWb = xlApp.ActiveWorkbook
            Dim xlWbName As String = xlWb.Name

            ' The match uses the text after the last "/", so "x/Report.xlsx" is matched as
            ' "Report.xlsx". Every Excel window whose title contains it is brought forward, and
            ' none is if nothing matches.
            Dim xlProcesses() As Process = Process.GetProcessesByName("excel")
            For Each prog As Process In xlProcesses
                If prog.MainWindowTitle.Contains(xlWbName.Substring(xlWbName.LastIndexOf("/") + 1)) Then
                    SetForegroundWindow(prog.MainWindowHandle)
                End If
            Next

            ' The form is hidden so the user can select cells in Excel, and Finally shows it again
            ' on every path.
            Me.Visible = False
            'RIFERIMENTO DESTINAZIONE
            xlDest = xlApp.InputBox(Prompt:=VELBENO_Language.MsgTableCreatorInputBoxDest, Title:=VELBENO_Language.MsgBoxTITLE, Default:=Me.TxtDest.Text, Type:=8)

            'Cattura il nome del foglio
            xlWsDest = xlDest.Worksheet

            'Gestisce più aree
            xlAreas = xlDest.Areas
            ' A selection such as "A1,C3" has two areas and is refused before its rows and columns
            ' are inspected.
            If xlAreas.Count > 1 Then
                MsgBox(VELBENO_Language.MsgTextBoxArea, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                VELBENO_COM.Release(xlAreas)
                VELBENO_COM.Release(xlDest)
                VELBENO_COM.Release(xlWsDest)
                VELBENO_COM.Release(xlWb)
                Me.Visible = True
                Exit Sub
            End If

            rngCols = xlDest.Columns
            rngRows = xlDest.Rows
            ' Both counts must be 1, so only a single cell passes. For example, B2:B3 has two rows
            ' and is rejected.
            If rngCols.Count > 1 Or rngRows.Count > 1 Then
                MsgBox(VELBENO_Language.MsgDestBox, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                VELBENO_COM.Release(rngRows)
                VELBENO_COM.Release(rngCols)
                VELBENO_COM.Release(xlAreas)
                VELBENO_COM.Release(xlDest)
                VELBENO_COM.Release(xlWsDest)
                VELBENO_COM.Release(xlWb)
                Me.Visible = True
                Exit Sub
            End If

            ' Apostrophes in the sheet name are doubled and the name is quoted. Sheet "Q1's" with
            ' cell B2 gives 'Q1''s'!$B$2, because Address returns absolute references by default.
            TxtDest.Text = "'" & xlWsDest.Name.Replace("'", "''") & "'!" & xlDest.Address(ReferenceStyle:=Excel.XlReferenceStyle.xlA1)

        Catch ex As Exception
            ' Any failure, including a cancelled InputBox whose result is not a range, ends here
            ' and then runs Finally.
            Log.Error(ex, "Error in BtnDestAdd_Click event")
        Finally
            ' Releases the references in roughly the reverse order they were obtained. References
            ' still set to Nothing are also passed in when an earlier step failed.
            VELBENO_COM.Release(rngRows)
            VELBENO_COM.Release(rngCols)
            VELBENO_COM.Release(xlAreas)
            VELBENO_COM.Release(xlDest)
            VELBENO_COM.Release(xlWsDest)
            VELBENO_COM.Release(xlWb)
            Me.Visible = True
            ' After the dialog, focus moves to the create button.
            BtnCreate.Focus()
        End Try

    End Sub

    Private Sub BtnDestRemove_Click(sender As Object, e As EventArgs) Handles BtnDestRemove.Click
        Try
            ' Clearing TxtDest removes the chosen destination.
            TxtDest.Clear()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnDestRemove_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' Each new value appends the returned labels to the existing items in CheckedListBoxVariances.
    ''' </summary>
    Private Sub UpDownColsScenario1_ValueChanged(sender As Object, e As EventArgs) Handles UpDownColsScenario1.ValueChanged

        Try

            'Popola la CheckedListBox con le etichette delle variazioni
            For Each item As String In PopulateCheckedListBox()
                CheckedListBoxVariances.Items.Add(item)
            Next

        Catch ex As Exception
            Log.Error(ex, "Error in UpDownColsScenario1_ValueChanged event")
        End Try

    End Sub

    ''' <summary>
    ''' Behaves the same way as the first scenario's handler.
    ''' </summary>
    Private Sub UpDownColsScenario2_ValueChanged(sender As Object, e As EventArgs) Handles UpDownColsScenario2.ValueChanged

        Try

            'Popola la CheckedListBox con le etichette delle variazioni
            For Each item As String In PopulateCheckedListBox()
                CheckedListBoxVariances.Items.Add(item)
            Next

        Catch ex As Exception
            Log.Error(ex, "Error in UpDownColsScenario2_ValueChanged event")
        End Try

    End Sub

    ''' <summary>
    ''' Behaves the same way as the first scenario's handler.
    ''' </summary>
    Private Sub UpDownColsScenario3_ValueChanged(sender As Object, e As EventArgs) Handles UpDownColsScenario3.ValueChanged

        Try

            'Popola la CheckedListBox con le etichette delle variazioni
            For Each item As String In PopulateCheckedListBox()
                CheckedListBoxVariances.Items.Add(item)
            Next

        Catch ex As Exception
            Log.Error(ex, "Error in UpDownColsScenario3_ValueChanged event")
        End Try

    End Sub

    ''' <summary>
    ''' Behaves the same way as the first scenario's handler.
    ''' </summary>
    Private Sub UpDownColsScenario4_ValueChanged(sender As Object, e As EventArgs) Handles UpDownColsScenario4.ValueChanged

        Try

            'Popola la CheckedListBox con le etichette delle variazioni
            For Each item As String In PopulateCheckedListBox()
                CheckedListBoxVariances.Items.Add(item)
            Next

        Catch ex As Exception
            Log.Error(ex, "Error in UpDownColsScenario4_ValueChanged event")
        End Try

    End Sub

End Class
