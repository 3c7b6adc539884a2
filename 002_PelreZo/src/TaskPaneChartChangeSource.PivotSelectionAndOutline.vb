' Keeps the task pane's column dropdowns in step with the chosen pivot, and draws a light border
' around the main panel. When the pivot changes, the pane gets that pivot's fields from
' VELBENO_DataConnector, empties the front, back and six numbered dropdowns, then fills all eight
' with the same list. Errors are logged, not raised.
Partial Public Class TaskPaneChartChangeSource
    Inherits ObroVik.XL.ADXExcelTaskPane

    'Pivot button selection changed
    Private Sub CbxDataPivotName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxDataPivotName.SelectedIndexChanged

        Try

            'list of all DataFields (the non-date columns)
            Dim LDataFields As New List(Of String)
            LDataFields = VELBENO_DataConnector.GetPivotDataFields(CbxDataPivotName.SelectedItem)

            'Clear all cmb fields because the connection changed
            CbxDataFrontColumnName.Items.Clear()
            ' Clearing Text as well as Items means no value from the previous pivot stays shown.
            CbxDataFrontColumnName.Text = ""
            CbxDataBackColumnName.Items.Clear()
            CbxDataBackColumnName.Text = ""

            CbxDataPivotName1.Items.Clear()
            CbxDataPivotName1.Text = ""
            CbxDataPivotName2.Items.Clear()
            CbxDataPivotName2.Text = ""
            CbxDataPivotName3.Items.Clear()
            CbxDataPivotName3.Text = ""
            CbxDataPivotName4.Items.Clear()
            CbxDataPivotName4.Text = ""
            CbxDataPivotName5.Items.Clear()
            CbxDataPivotName5.Text = ""
            CbxDataPivotName6.Items.Clear()
            CbxDataPivotName6.Text = ""

            'Get DataFields (non-date columns) and write them to the front/back dropdown selections  
            For Index = 1 To LDataFields.Count

                ' Index runs from 1 to Count, so Index - 1 reads positions 0 to Count - 1. An
                ' empty list skips the loop and leaves every dropdown empty.
                CbxDataFrontColumnName.Items.Add(LDataFields(Index - 1))
                CbxDataBackColumnName.Items.Add(LDataFields(Index - 1))

                CbxDataPivotName1.Items.Add(LDataFields(Index - 1))
                CbxDataPivotName2.Items.Add(LDataFields(Index - 1))
                CbxDataPivotName3.Items.Add(LDataFields(Index - 1))
                CbxDataPivotName4.Items.Add(LDataFields(Index - 1))
                CbxDataPivotName5.Items.Add(LDataFields(Index - 1))
                CbxDataPivotName6.Items.Add(LDataFields(Index - 1))

            Next

        Catch ex As Exception
            Log.Error(ex, "Error in CbxDataPivotName_SelectedIndexChanged event")
        End Try

    End Sub

#Region "Panel Outline"

    Private Sub PanelMain_Paint(sender As Object, e As PaintEventArgs) Handles PanelMain.Paint

        Try

            Using Pen As New Pen(Color.LightGray, 1)
                ' DrawRectangle draws one pixel past the given size, so a 200 by 100 panel gets a
                ' rectangle to 199,99 and its right and bottom edges stay visible.
                Dim Rect As New Rectangle(0, 0, PanelMain.Width - 1, PanelMain.Height - 1)
                e.Graphics.DrawRectangle(Pen, Rect)
            End Using

        Catch ex As Exception
            Log.Error(ex, "Error in PanelWaterfall_Paint event")
        End Try

    End Sub

#End Region

End Class
