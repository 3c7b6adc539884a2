' Copies stored layout sizes from the application settings into the form's numeric spin controls.
' The selection in CbxColumnsRows chooses between column widths and row heights, and
' My.Settings.ChartStyleActiveIndex chooses one of five stored tables. ColsRowsRETURN only reads
' settings and writes control values; it saves nothing back. Every setting name is Table<n>
' followed by a size name, so the five branches of each inner Select differ only in that table
' number. Any exception is caught and logged, so the caller sees no failure.
Imports NLog
Imports QlmLicenseLib

Partial Public Class FrmTable
    Inherits System.Windows.Forms.Form

    ' LOGGERS  '

    '   PLACE HOLDER WIDTH '
    Private Sub ColsRowsRETURN()

        ' The Try covers every assignment. NumericUpDown.Value throws when a stored value lies
        ' outside the control's Minimum and Maximum. The controls assigned before the failing one
        ' then keep their new values, and the rest keep their old ones.
        Try
            ' Read once up front so both outer branches use the same table. Values 0 to 4 select a
            ' stored table; any other value falls to an empty Case Else and changes nothing.
            Dim activeIndex As Integer = My.Settings.ChartStyleActiveIndex
            ' Index 0 loads column widths and index 1 loads row heights. With no selection the
            ' index is -1, which reaches the empty outer Case Else.
            Select Case CbxColumnsRows.SelectedIndex
                Case 0
                    ' Example: with the combo box at 0 and ChartStyleActiveIndex at 2, the Case 2
                    ' branch below fills the ten column controls from the Table2 column settings.
                    ' The row controls are left untouched.
                    Select Case activeIndex

                        '   TABLE 0   '
                    Case 0

                        ' Each table branch assigns in the same order: the category width and its
                        ' gap, then the standard data width and its gap, then the data-sections
                        ' and data-Var gaps, then the Var-sections and AbsRel gaps, and last the
                        ' ABS and REL widths. Setting Value to a different number raises that
                        ' control's ValueChanged event. Any handler on these controls therefore
                        ' runs once per changed field, in this order.
                        UpDownColCategories.Value = My.Settings.Table0ColCategoriesWidth
                        UpDownColCategoriesGap.Value = My.Settings.Table0ColCategoriesDataGapWidth
                        UpDownColData.Value = My.Settings.Table0ColStandardWidth
                        UpDownColDataGap.Value = My.Settings.Table0ColStandardGapWidth
                        UpDownColDataSectionsGap.Value = My.Settings.Table0ColDataSectionsGapWidth
                        UpDownColDataVarGap.Value = My.Settings.Table0ColVarDataGapWidth
                        UpDownColVarSectionsGap.Value = My.Settings.Table0ColVarVarGapWidth
                        UpDownColVarAbsRelGap.Value = My.Settings.Table0ColVarAbsRelGapWidth
                        UpDownColABS.Value = My.Settings.Table0ColVarAbsNumericalWidth
                        UpDownColREL.Value = My.Settings.Table0ColVarRelNumericalWidth

                        '   TABLE 1   ' 
                    Case 1
                        ' Fills the same ten controls as table 0, read from the Table1 settings. A
                        ' new column field has to be added to all five branches to keep them in
                        ' step.
                        UpDownColCategories.Value = My.Settings.Table1ColCategoriesWidth
                        UpDownColCategoriesGap.Value = My.Settings.Table1ColCategoriesDataGapWidth
                        UpDownColData.Value = My.Settings.Table1ColStandardWidth
                        UpDownColDataGap.Value = My.Settings.Table1ColStandardGapWidth
                        UpDownColDataSectionsGap.Value = My.Settings.Table1ColDataSectionsGapWidth
                        UpDownColDataVarGap.Value = My.Settings.Table1ColVarDataGapWidth
                        UpDownColVarSectionsGap.Value = My.Settings.Table1ColVarVarGapWidth
                        UpDownColVarAbsRelGap.Value = My.Settings.Table1ColVarAbsRelGapWidth
                        UpDownColABS.Value = My.Settings.Table1ColVarAbsNumericalWidth
                        UpDownColREL.Value = My.Settings.Table1ColVarRelNumericalWidth


                        '   TABLE 2   '
                    Case 2
                        UpDownColCategories.Value = My.Settings.Table2ColCategoriesWidth
                        UpDownColCategoriesGap.Value = My.Settings.Table2ColCategoriesDataGapWidth
                        UpDownColData.Value = My.Settings.Table2ColStandardWidth
                        UpDownColDataGap.Value = My.Settings.Table2ColStandardGapWidth
                        UpDownColDataSectionsGap.Value = My.Settings.Table2ColDataSectionsGapWidth
                        UpDownColDataVarGap.Value = My.Settings.Table2ColVarDataGapWidth
                        UpDownColVarSectionsGap.Value = My.Settings.Table2ColVarVarGapWidth
                        UpDownColVarAbsRelGap.Value = My.Settings.Table2ColVarAbsRelGapWidth
                        UpDownColABS.Value = My.Settings.Table2ColVarAbsNumericalWidth
                        UpDownColREL.Value = My.Settings.Table2ColVarRelNumericalWidth

                        '   TABLE 3   '
                    Case 3
                        UpDownColCategories.Value = My.Settings.Table3ColCategoriesWidth
                        UpDownColCategoriesGap.Value = My.Settings.Table3ColCategoriesDataGapWidth
                        UpDownColData.Value = My.Settings.Table3ColStandardWidth
                        UpDownColDataGap.Value = My.Settings.Table3ColStandardGapWidth
                        UpDownColDataSectionsGap.Value = My.Settings.Table3ColDataSectionsGapWidth
                        UpDownColDataVarGap.Value = My.Settings.Table3ColVarDataGapWidth
                        UpDownColVarSectionsGap.Value = My.Settings.Table3ColVarVarGapWidth
                        UpDownColVarAbsRelGap.Value = My.Settings.Table3ColVarAbsRelGapWidth
                        UpDownColABS.Value = My.Settings.Table3ColVarAbsNumericalWidth
                        UpDownColREL.Value = My.Settings.Table3ColVarRelNumericalWidth

                        '   TABLE 4   '
                    Case 4
                        UpDownColCategories.Value = My.Settings.Table4ColCategoriesWidth
                        UpDownColCategoriesGap.Value = My.Settings.Table4ColCategoriesDataGapWidth
                        UpDownColData.Value = My.Settings.Table4ColStandardWidth
                        UpDownColDataGap.Value = My.Settings.Table4ColStandardGapWidth
                        UpDownColDataSectionsGap.Value = My.Settings.Table4ColDataSectionsGapWidth
                        UpDownColDataVarGap.Value = My.Settings.Table4ColVarDataGapWidth
                        UpDownColVarSectionsGap.Value = My.Settings.Table4ColVarVarGapWidth
                        UpDownColVarAbsRelGap.Value = My.Settings.Table4ColVarAbsRelGapWidth
                        UpDownColABS.Value = My.Settings.Table4ColVarAbsNumericalWidth
                        UpDownColREL.Value = My.Settings.Table4ColVarRelNumericalWidth

                    ' A stored index outside 0 to 4 leaves every column control as it was, with no
                    ' error or log entry.
                    Case Else
                    End Select

                ' Row mode fills only the seven row-height controls. The column controls keep
                ' whatever they showed before.
                Case 1

                    Select Case activeIndex
                        '   TABLE 0   '
                        Case 0
                            ' Each table assigns in the same order: standard row height, then
                            ' header and its gap, then total and its gap, then grand total and its
                            ' gap.
                            UpDownRowStandard.Value = My.Settings.Table0RowStandardHeight
                            UpDownRowHeader.Value = My.Settings.Table0RowHeaderHeight
                            UpDownRowHeaderGap.Value = My.Settings.Table0RowHeaderGapHeight
                            UpDownRowTotal.Value = My.Settings.Table0RowTotalHeight
                            UpDownRowTotalGap.Value = My.Settings.Table0RowTotalGapHeight
                            UpDownRowGrandTotal.Value = My.Settings.Table0RowGrandTotalHeight
                            UpDownRowGrandTotalGap.Value = My.Settings.Table0RowGrandTotalGapHeight

                            '   TABLE 1   '
                        Case 1
                            UpDownRowStandard.Value = My.Settings.Table1RowStandardHeight
                            UpDownRowHeader.Value = My.Settings.Table1RowHeaderHeight
                            UpDownRowHeaderGap.Value = My.Settings.Table1RowHeaderGapHeight
                            UpDownRowTotal.Value = My.Settings.Table1RowTotalHeight
                            UpDownRowTotalGap.Value = My.Settings.Table1RowTotalGapHeight
                            UpDownRowGrandTotal.Value = My.Settings.Table1RowGrandTotalHeight
                            UpDownRowGrandTotalGap.Value = My.Settings.Table1RowGrandTotalGapHeight

                            '   TABLE 2   '
                        Case 2
                            UpDownRowStandard.Value = My.Settings.Table2RowStandardHeight
                            UpDownRowHeader.Value = My.Settings.Table2RowHeaderHeight
                            UpDownRowHeaderGap.Value = My.Settings.Table2RowHeaderGapHeight
                            UpDownRowTotal.Value = My.Settings.Table2RowTotalHeight
                            UpDownRowTotalGap.Value = My.Settings.Table2RowTotalGapHeight
                            UpDownRowGrandTotal.Value = My.Settings.Table2RowGrandTotalHeight
                            UpDownRowGrandTotalGap.Value = My.Settings.Table2RowGrandTotalGapHeight

                            '   TABLE 3   '
                        Case 3
                            UpDownRowStandard.Value = My.Settings.Table3RowStandardHeight
                            UpDownRowHeader.Value = My.Settings.Table3RowHeaderHeight
                            UpDownRowHeaderGap.Value = My.Settings.Table3RowHeaderGapHeight
                            UpDownRowTotal.Value = My.Settings.Table3RowTotalHeight
                            UpDownRowTotalGap.Value = My.Settings.Table3RowTotalGapHeight
                            UpDownRowGrandTotal.Value = My.Settings.Table3RowGrandTotalHeight
                            UpDownRowGrandTotalGap.Value = My.Settings.Table3RowGrandTotalGapHeight

                            '   TABLE 4   '
                        Case 4
                            UpDownRowStandard.Value = My.Settings.Table4RowStandardHeight
                            UpDownRowHeader.Value = My.Settings.Table4RowHeaderHeight
                            UpDownRowHeaderGap.Value = My.Settings.Table4RowHeaderGapHeight
                            UpDownRowTotal.Value = My.Settings.Table4RowTotalHeight
                            UpDownRowTotalGap.Value = My.Settings.Table4RowTotalGapHeight
                            UpDownRowGrandTotal.Value = My.Settings.Table4RowGrandTotalHeight
                            UpDownRowGrandTotalGap.Value = My.Settings.Table4RowGrandTotalGapHeight

                        ' As with columns, an active index outside 0 to 4 changes no row control.
                        Case Else

                    End Select
                ' Any other combo index, including -1, does nothing.
                Case Else

            End Select

        Catch ex As Exception
            ' Logs the exception with a fixed message and returns normally. The caller cannot tell
            ' whether all, some or none of the controls were updated.
            Log.[Error](ex, "Error in ColsRowsRETURN proc")
        End Try

    End Sub
End Class
