Imports System.Runtime.InteropServices
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Button

Partial Public Class FrmChtCreatorStackedWiz
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every CheckedChanged handler in this class ties one checkbox to its row of inputs. Ticking
    ''' enables the row. Unticking disables it and wipes it, so anything typed before unticking is
    ''' lost and ticking again starts from an empty row.
    ''' </summary>
    Private Sub CheckLayer24_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayer24.CheckedChanged

        ' Exceptions are logged and swallowed so a failing handler does not escape the event. If a
        ' step throws, the steps before it stay applied, and the row can be left partly enabled or
        ' partly cleared.
        Try

            ' Part of Case selector when a "Chart Type" is selected from "Chart Types"

            ' Checkbox "Behaviour"
            If Me.CheckLayer24.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.TxtLayer24.Enabled = True 'textbox
                ' The row shares the checkbox state. After either branch the text box, the format
                ' combo and both buttons are all enabled or all disabled.
                Me.CbxFormatLayer24.Enabled = True 'ComboBox
                Me.BtnLayerAdd24.Enabled = True 'CommandButton
                Me.BtnLayerCancel24.Enabled = True 'CommandButton
            Else
                ' Clear Controls and Disable UI elements
                Me.TxtLayer24.Enabled = False
                ' The text box is disabled before its text is cleared, so anything reacting to the
                ' text change already sees it disabled.
                Me.TxtLayer24.Text = ""
                Me.CbxFormatLayer24.Enabled = False
                ' ResetText puts the combo's Text back to empty. This is the only reset the layer
                ' format combo gets, while the pivot combos further down also set SelectedIndex to
                ' -1.
                Me.CbxFormatLayer24.ResetText()
                Me.BtnLayerAdd24.Enabled = False
                Me.BtnLayerCancel24.Enabled = False
            End If

        Catch ex As Exception

            ' The message names the handler method; keep the text in step if it is renamed.
            Log.Error(ex, "Error in CheckLayer24_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same row pattern as CheckLayer24, for CheckLayer31.
    ''' </summary>
    Private Sub CheckLayer31_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayer31.CheckedChanged

        Try


            ' Part of Case selector when a "Chart Type" is selected from "Chart Types"

            ' Checkbox "Behaviour"
            If Me.CheckLayer31.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.TxtLayer31.Enabled = True 'textbox
                Me.CbxFormatLayer31.Enabled = True 'ComboBox
                Me.BtnLayerAdd31.Enabled = True 'CommandButton
                Me.BtnLayerCancel31.Enabled = True 'CommandButton
            Else
                ' Clear Controls and Disable UI elements
                Me.TxtLayer31.Enabled = False
                Me.TxtLayer31.Text = ""
                Me.CbxFormatLayer31.Enabled = False
                Me.CbxFormatLayer31.ResetText()
                Me.BtnLayerAdd31.Enabled = False
                Me.BtnLayerCancel31.Enabled = False
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckLayer31_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same row pattern for CheckLayer32, bound through the Handles clause.
    ''' </summary>
    Private Sub CheckLayer32_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayer32.CheckedChanged

        Try


            ' Part of Case selector when a "Chart Type" is selected from "Chart Types"

            ' Checkbox "Behaviour"
            If Me.CheckLayer32.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.TxtLayer32.Enabled = True 'textbox
                Me.CbxFormatLayer32.Enabled = True 'ComboBox
                Me.BtnLayerAdd32.Enabled = True 'CommandButton
                Me.BtnLayerCancel32.Enabled = True 'CommandButton
            Else
                ' Clear Controls and Disable UI elements
                Me.TxtLayer32.Enabled = False
                Me.TxtLayer32.Text = ""
                Me.CbxFormatLayer32.Enabled = False
                Me.CbxFormatLayer32.ResetText()
                Me.BtnLayerAdd32.Enabled = False
                Me.BtnLayerCancel32.Enabled = False
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckLayer32_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same row pattern for CheckLayer33.
    ''' </summary>
    Private Sub CheckLayer33_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayer33.CheckedChanged

        Try


            ' Part of Case selector when a "Chart Type" is selected from "Chart Types"

            ' Checkbox "Behaviour"
            If Me.CheckLayer33.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.TxtLayer33.Enabled = True 'textbox
                Me.CbxFormatLayer33.Enabled = True 'ComboBox
                Me.BtnLayerAdd33.Enabled = True 'CommandButton
                Me.BtnLayerCancel33.Enabled = True 'CommandButton
            Else
                ' Clear Controls and Disable UI elements
                Me.TxtLayer33.Enabled = False
                Me.TxtLayer33.Text = ""
                Me.CbxFormatLayer33.Enabled = False
                Me.CbxFormatLayer33.ResetText()
                Me.BtnLayerAdd33.Enabled = False
                Me.BtnLayerCancel33.Enabled = False
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckLayer33_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same row pattern for CheckLayer34.
    ''' </summary>
    Private Sub CheckLayer34_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayer34.CheckedChanged

        Try


            ' Part of Case selector when a "Chart Type" is selected from "Chart Types"

            ' Checkbox "Behaviour"
            If Me.CheckLayer34.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.TxtLayer34.Enabled = True 'textbox
                Me.CbxFormatLayer34.Enabled = True 'ComboBox
                Me.BtnLayerAdd34.Enabled = True 'CommandButton
                Me.BtnLayerCancel34.Enabled = True 'CommandButton
            Else
                ' Clear Controls and Disable UI elements
                Me.TxtLayer34.Enabled = False
                Me.TxtLayer34.Text = ""
                Me.CbxFormatLayer34.Enabled = False
                Me.CbxFormatLayer34.ResetText()
                Me.BtnLayerAdd34.Enabled = False
                Me.BtnLayerCancel34.Enabled = False
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckLayer34_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same row pattern for CheckLayer41.
    ''' </summary>
    Private Sub CheckLayer41_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayer41.CheckedChanged

        Try


            ' Part of Case selector when a "Chart Type" is selected from "Chart Types"

            ' Checkbox "Behaviour"
            If Me.CheckLayer41.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.TxtLayer41.Enabled = True 'textbox
                Me.CbxFormatLayer41.Enabled = True 'ComboBox
                Me.BtnLayerAdd41.Enabled = True 'CommandButton
                Me.BtnLayerCancel41.Enabled = True 'CommandButton
            Else
                ' Clear Controls and Disable UI elements
                Me.TxtLayer41.Enabled = False
                Me.TxtLayer41.Text = ""
                Me.CbxFormatLayer41.Enabled = False
                Me.CbxFormatLayer41.ResetText()
                Me.BtnLayerAdd41.Enabled = False
                Me.BtnLayerCancel41.Enabled = False
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckLayer41_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same row pattern for CheckLayer42.
    ''' </summary>
    Private Sub CheckLayer42_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayer42.CheckedChanged

        Try


            ' Part of Case selector when a "Chart Type" is selected from "Chart Types"

            ' Checkbox "Behaviour"
            If Me.CheckLayer42.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.TxtLayer42.Enabled = True 'textbox
                Me.CbxFormatLayer42.Enabled = True 'ComboBox
                Me.BtnLayerAdd42.Enabled = True 'CommandButton
                Me.BtnLayerCancel42.Enabled = True 'CommandButton
            Else
                ' Clear Controls and Disable UI elements
                Me.TxtLayer42.Enabled = False
                Me.TxtLayer42.Text = ""
                Me.CbxFormatLayer42.Enabled = False
                Me.CbxFormatLayer42.ResetText()
                Me.BtnLayerAdd42.Enabled = False
                Me.BtnLayerCancel42.Enabled = False
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckLayer42_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same row pattern for CheckLayer43.
    ''' </summary>
    Private Sub CheckLayer43_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayer43.CheckedChanged

        Try


            ' Part of Case selector when a "Chart Type" is selected from "Chart Types"

            ' Checkbox "Behaviour"
            If Me.CheckLayer43.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.TxtLayer43.Enabled = True 'textbox
                Me.CbxFormatLayer43.Enabled = True 'ComboBox
                Me.BtnLayerAdd43.Enabled = True 'CommandButton
                Me.BtnLayerCancel43.Enabled = True 'CommandButton
            Else
                ' Clear Controls and Disable UI elements
                Me.TxtLayer43.Enabled = False
                Me.TxtLayer43.Text = ""
                Me.CbxFormatLayer43.Enabled = False
                Me.CbxFormatLayer43.ResetText()
                Me.BtnLayerAdd43.Enabled = False
                Me.BtnLayerCancel43.Enabled = False
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckLayer43_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same row pattern for CheckLayer44.
    ''' </summary>
    Private Sub CheckLayer44_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayer44.CheckedChanged

        Try


            ' Part of Case selector when a "Chart Type" is selected from "Chart Types"

            ' Checkbox "Behaviour"
            If Me.CheckLayer44.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.TxtLayer44.Enabled = True 'textbox
                Me.CbxFormatLayer44.Enabled = True 'ComboBox
                Me.BtnLayerAdd44.Enabled = True 'CommandButton
                Me.BtnLayerCancel44.Enabled = True 'CommandButton
            Else
                ' Clear Controls and Disable UI elements
                Me.TxtLayer44.Enabled = False
                Me.TxtLayer44.Text = ""
                Me.CbxFormatLayer44.Enabled = False
                Me.CbxFormatLayer44.ResetText()
                Me.BtnLayerAdd44.Enabled = False
                Me.BtnLayerCancel44.Enabled = False
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckLayer44_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same row pattern for CheckLayer51.
    ''' </summary>
    Private Sub CheckLayer51_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayer51.CheckedChanged

        Try


            ' Part of Case selector when a "Chart Type" is selected from "Chart Types"

            ' Checkbox "Behaviour"
            If Me.CheckLayer51.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.TxtLayer51.Enabled = True 'textbox
                Me.CbxFormatLayer51.Enabled = True 'ComboBox
                Me.BtnLayerAdd51.Enabled = True 'CommandButton
                Me.BtnLayerCancel51.Enabled = True 'CommandButton
            Else
                ' Clear Controls and Disable UI elements
                Me.TxtLayer51.Enabled = False
                Me.TxtLayer51.Text = ""
                Me.CbxFormatLayer51.Enabled = False
                Me.CbxFormatLayer51.ResetText()
                Me.BtnLayerAdd51.Enabled = False
                Me.BtnLayerCancel51.Enabled = False
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckLayer51_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same row pattern for CheckLayer52.
    ''' </summary>
    Private Sub CheckLayer52_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayer52.CheckedChanged

        Try


            ' Part of Case selector when a "Chart Type" is selected from "Chart Types"

            ' Checkbox "Behaviour"
            If Me.CheckLayer52.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.TxtLayer52.Enabled = True 'textbox
                Me.CbxFormatLayer52.Enabled = True 'ComboBox
                Me.BtnLayerAdd52.Enabled = True 'CommandButton
                Me.BtnLayerCancel52.Enabled = True 'CommandButton
            Else
                ' Clear Controls and Disable UI elements
                Me.TxtLayer52.Enabled = False
                Me.TxtLayer52.Text = ""
                Me.CbxFormatLayer52.Enabled = False
                Me.CbxFormatLayer52.ResetText()
                Me.BtnLayerAdd52.Enabled = False
                Me.BtnLayerCancel52.Enabled = False
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckLayer52_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same row pattern for CheckLayer53.
    ''' </summary>
    Private Sub CheckLayer53_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayer53.CheckedChanged

        Try


            ' Part of Case selector when a "Chart Type" is selected from "Chart Types"

            ' Checkbox "Behaviour"
            If Me.CheckLayer53.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.TxtLayer53.Enabled = True 'textbox
                Me.CbxFormatLayer53.Enabled = True 'ComboBox
                Me.BtnLayerAdd53.Enabled = True 'CommandButton
                Me.BtnLayerCancel53.Enabled = True 'CommandButton
            Else
                ' Clear Controls and Disable UI elements
                Me.TxtLayer53.Enabled = False
                Me.TxtLayer53.Text = ""
                Me.CbxFormatLayer53.Enabled = False
                Me.CbxFormatLayer53.ResetText()
                Me.BtnLayerAdd53.Enabled = False
                Me.BtnLayerCancel53.Enabled = False
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckLayer53_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same row pattern for CheckLayer54.
    ''' </summary>
    Private Sub CheckLayer54_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayer54.CheckedChanged

        Try


            ' Part of Case selector when a "Chart Type" is selected from "Chart Types"

            ' Checkbox "Behaviour"
            If Me.CheckLayer54.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.TxtLayer54.Enabled = True 'textbox
                Me.CbxFormatLayer54.Enabled = True 'ComboBox
                Me.BtnLayerAdd54.Enabled = True 'CommandButton
                Me.BtnLayerCancel54.Enabled = True 'CommandButton
            Else
                ' Clear Controls and Disable UI elements
                Me.TxtLayer54.Enabled = False
                Me.TxtLayer54.Text = ""
                Me.CbxFormatLayer54.Enabled = False
                Me.CbxFormatLayer54.ResetText()
                Me.BtnLayerAdd54.Enabled = False
                Me.BtnLayerCancel54.Enabled = False
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckLayer54_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same row pattern for CheckLayer61.
    ''' </summary>
    Private Sub CheckLayer61_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayer61.CheckedChanged

        Try


            ' Part of Case selector when a "Chart Type" is selected from "Chart Types"

            ' Checkbox "Behaviour"
            If Me.CheckLayer61.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.TxtLayer61.Enabled = True 'textbox
                Me.CbxFormatLayer61.Enabled = True 'ComboBox
                Me.BtnLayerAdd61.Enabled = True 'CommandButton
                Me.BtnLayerCancel61.Enabled = True 'CommandButton
            Else
                ' Clear Controls and Disable UI elements
                Me.TxtLayer61.Enabled = False
                Me.TxtLayer61.Text = ""
                Me.CbxFormatLayer61.Enabled = False
                Me.CbxFormatLayer61.ResetText()
                Me.BtnLayerAdd61.Enabled = False
                Me.BtnLayerCancel61.Enabled = False
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckLayer61_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same row pattern for CheckLayer62.
    ''' </summary>
    Private Sub CheckLayer62_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayer62.CheckedChanged

        Try


            ' Part of Case selector when a "Chart Type" is selected from "Chart Types"

            ' Checkbox "Behaviour"
            If Me.CheckLayer62.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.TxtLayer62.Enabled = True 'textbox
                Me.CbxFormatLayer62.Enabled = True 'ComboBox
                Me.BtnLayerAdd62.Enabled = True 'CommandButton
                Me.BtnLayerCancel62.Enabled = True 'CommandButton
            Else
                ' Clear Controls and Disable UI elements
                Me.TxtLayer62.Enabled = False
                Me.TxtLayer62.Text = ""
                Me.CbxFormatLayer62.Enabled = False
                Me.CbxFormatLayer62.ResetText()
                Me.BtnLayerAdd62.Enabled = False
                Me.BtnLayerCancel62.Enabled = False
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckLayer62_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same row pattern for CheckLayer63.
    ''' </summary>
    Private Sub CheckLayer63_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayer63.CheckedChanged

        Try


            ' Part of Case selector when a "Chart Type" is selected from "Chart Types"

            ' Checkbox "Behaviour"
            If Me.CheckLayer63.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.TxtLayer63.Enabled = True 'textbox
                Me.CbxFormatLayer63.Enabled = True 'ComboBox
                Me.BtnLayerAdd63.Enabled = True 'CommandButton
                Me.BtnLayerCancel63.Enabled = True 'CommandButton
            Else
                ' Clear Controls and Disable UI elements
                Me.TxtLayer63.Enabled = False
                Me.TxtLayer63.Text = ""
                Me.CbxFormatLayer63.Enabled = False
                Me.CbxFormatLayer63.ResetText()
                Me.BtnLayerAdd63.Enabled = False
                Me.BtnLayerCancel63.Enabled = False
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckLayer63_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same row pattern for CheckLayer64.
    ''' </summary>
    Private Sub CheckLayer64_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayer64.CheckedChanged

        Try


            ' Part of Case selector when a "Chart Type" is selected from "Chart Types"

            ' Checkbox "Behaviour"
            If Me.CheckLayer64.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.TxtLayer64.Enabled = True 'textbox
                Me.CbxFormatLayer64.Enabled = True 'ComboBox
                Me.BtnLayerAdd64.Enabled = True 'CommandButton
                Me.BtnLayerCancel64.Enabled = True 'CommandButton
            Else
                ' Clear Controls and Disable UI elements
                Me.TxtLayer64.Enabled = False
                Me.TxtLayer64.Text = ""
                Me.CbxFormatLayer64.Enabled = False
                Me.CbxFormatLayer64.ResetText()
                Me.BtnLayerAdd64.Enabled = False
                Me.BtnLayerCancel64.Enabled = False
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckLayer64_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Axis rows have no format combo, so only the text box and its two buttons follow the
    ''' checkbox.
    ''' </summary>
    Private Sub CheckAxis1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAxis1.CheckedChanged

        Try


            ' Part of Case selector when a "Chart Type" is selected from "Chart Types"

            ' Checkbox "Behaviour"
            If Me.CheckAxis1.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.TxtXaxis1.Enabled = True 'textbox
                ' Add and cancel are usable only while the axis box is ticked, so neither can act
                ' on a disabled, emptied text box.
                Me.BtnAxisAdd1.Enabled = True 'CommandButton
                Me.BtnAxisCancel1.Enabled = True 'CommandButton
            Else
                ' Clear Controls and Disable UI elements
                Me.TxtXaxis1.Enabled = False
                ' Unticking wipes the axis text. Ticking again does not bring it back.
                Me.TxtXaxis1.Text = ""
                Me.BtnAxisAdd1.Enabled = False
                Me.BtnAxisCancel1.Enabled = False
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckAxis1_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same axis row pattern for CheckAxis2.
    ''' </summary>
    Private Sub CheckAxis2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAxis2.CheckedChanged

        Try


            ' Part of Case selector when a "Chart Type" is selected from "Chart Types"

            ' Checkbox "Behaviour"
            If Me.CheckAxis2.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.TxtXaxis2.Enabled = True 'textbox
                Me.BtnAxisAdd2.Enabled = True 'CommandButton
                Me.BtnAxisCancel2.Enabled = True 'CommandButton
            Else
                ' Clear Controls and Disable UI elements
                Me.TxtXaxis2.Enabled = False
                Me.TxtXaxis2.Text = ""
                Me.BtnAxisAdd2.Enabled = False
                Me.BtnAxisCancel2.Enabled = False
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckAxis2_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same axis row pattern for CheckAxis3.
    ''' </summary>
    Private Sub CheckAxis3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAxis3.CheckedChanged

        Try


            ' Part of Case selector when a "Chart Type" is selected from "Chart Types"

            ' Checkbox "Behaviour"
            If Me.CheckAxis3.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.TxtXaxis3.Enabled = True 'textbox
                Me.BtnAxisAdd3.Enabled = True 'CommandButton
                Me.BtnAxisCancel3.Enabled = True 'CommandButton
            Else
                ' Clear Controls and Disable UI elements
                Me.TxtXaxis3.Enabled = False
                Me.TxtXaxis3.Text = ""
                Me.BtnAxisAdd3.Enabled = False
                Me.BtnAxisCancel3.Enabled = False
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckAxis3_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same axis row pattern for CheckAxis4.
    ''' </summary>
    Private Sub CheckAxis4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckAxis4.CheckedChanged

        Try


            ' Part of Case selector when a "Chart Type" is selected from "Chart Types"

            ' Checkbox "Behaviour"
            If Me.CheckAxis4.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.TxtXaxis4.Enabled = True 'textbox
                Me.BtnAxisAdd4.Enabled = True 'CommandButton
                Me.BtnAxisCancel4.Enabled = True 'CommandButton
            Else
                ' Clear Controls and Disable UI elements
                Me.TxtXaxis4.Enabled = False
                Me.TxtXaxis4.Text = ""
                Me.BtnAxisAdd4.Enabled = False
                Me.BtnAxisCancel4.Enabled = False
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckAxis4_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Only the marker style combo depends on this box.
    ''' </summary>
    Private Sub CheckPivotLayerLabel1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckPivotLayerLabel1.CheckedChanged

        Try

            ' Checkbox "Behaviour"
            If Me.CheckPivotLayerLabel1.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.CbxPivotMarkersFormat1.Enabled = True 'ComboBox
            Else
                ' Clear Controls and Disable UI elements
                Me.CbxPivotMarkersFormat1.Enabled = False
                ' The marker style text is cleared, and the combo stays empty until the label box
                ' is ticked again and a style is chosen.
                Me.CbxPivotMarkersFormat1.ResetText()
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckPivotLayerLabel1_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' This box is also unticked from CheckPivotLine2_CheckedChanged. When it was ticked, that
    ''' raises this handler in the middle of that one.
    ''' </summary>
    Private Sub CheckPivotLayerLabel2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckPivotLayerLabel2.CheckedChanged

        Try

            ' Checkbox "Behaviour"
            If Me.CheckPivotLayerLabel2.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.CbxPivotMarkersFormat2.Enabled = True 'ComboBox
            Else
                ' Clear Controls and Disable UI elements
                Me.CbxPivotMarkersFormat2.Enabled = False
                Me.CbxPivotMarkersFormat2.ResetText()
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckPivotLayerLabel2_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Also unticked from CheckPivotLine3_CheckedChanged, which raises this handler when the box
    ''' was ticked.
    ''' </summary>
    Private Sub CheckPivotLayerLabel3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckPivotLayerLabel3.CheckedChanged

        Try

            ' Checkbox "Behaviour"
            If Me.CheckPivotLayerLabel3.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.CbxPivotMarkersFormat3.Enabled = True 'ComboBox
            Else
                ' Clear Controls and Disable UI elements
                Me.CbxPivotMarkersFormat3.Enabled = False
                Me.CbxPivotMarkersFormat3.ResetText()
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckPivotLayerLabel3_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Also unticked from CheckPivotLine4_CheckedChanged, which raises this handler when the box
    ''' was ticked.
    ''' </summary>
    Private Sub CheckPivotLayerLabel4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckPivotLayerLabel4.CheckedChanged

        Try


            ' Checkbox "Behaviour"
            If Me.CheckPivotLayerLabel4.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.CbxPivotMarkersFormat4.Enabled = True 'ComboBox
            Else
                ' Clear Controls and Disable UI elements

                Me.CbxPivotMarkersFormat4.Enabled = False
                Me.CbxPivotMarkersFormat4.ResetText()
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckPivotLayerLabel4_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Also unticked from CheckPivotLine5_CheckedChanged, which raises this handler when the box
    ''' was ticked.
    ''' </summary>
    Private Sub CheckPivotLayerLabel5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckPivotLayerLabel5.CheckedChanged

        Try


            ' Checkbox "Behaviour"
            If Me.CheckPivotLayerLabel5.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.CbxPivotMarkersFormat5.Enabled = True 'ComboBox
            Else
                ' Clear Controls and Disable UI elements
                Me.CbxPivotMarkersFormat5.Enabled = False
                Me.CbxPivotMarkersFormat5.ResetText()
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckPivotLayerLabel5_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Also unticked from CheckPivotLine6_CheckedChanged, which raises this handler when the box
    ''' was ticked.
    ''' </summary>
    Private Sub CheckPivotLayerLabel6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckPivotLayerLabel6.CheckedChanged

        Try

            ' Checkbox "Behaviour"
            If Me.CheckPivotLayerLabel6.Checked Then
                ' Enable all UI elements to modify Axis Labels
                Me.CbxPivotMarkersFormat6.Enabled = True 'ComboBox
            Else
                ' Clear Controls and Disable UI elements
                Me.CbxPivotMarkersFormat6.Enabled = False
                Me.CbxPivotMarkersFormat6.ResetText()
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckPivotLayerLabel6_CheckedChanged event")

        End Try

    End Sub

    Private Sub CheckPivotLine2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckPivotLine2.CheckedChanged

        Try

            ' Pivot 1 ListBox "Behaviour"
            If Me.CheckPivotLine2.Checked Then
                ' Mark Line as active
                Me.CbxDataPivotName2.Enabled = True
                ' Both pivot combos are enabled together. Neither has its content restored, so
                ' after an untick and retick they start empty.
                Me.CbxDataPivotFormat2.Enabled = True
                ' The label box is enabled but left unticked, so its marker combo stays disabled
                ' until the user ticks it.
                Me.CheckPivotLayerLabel2.Enabled = True
            Else
                'Reset Line Name ComboBox Control
                Me.CbxDataPivotName2.Enabled = False
                ' SelectedIndex -1 drops the selected item. The next line drops any typed text
                ' that matches no item. Both are set so the combo shows nothing after unticking.
                Me.CbxDataPivotName2.SelectedIndex = -1
                Me.CbxDataPivotName2.Text = ""
                'Reset Marker ComboBox Control
                Me.CbxDataPivotFormat2.Enabled = False
                ' Same two-step reset as the name combo, for the pivot format combo.
                Me.CbxDataPivotFormat2.SelectedIndex = -1
                Me.CbxDataPivotFormat2.Text = ""
                'Reset Layer Label Checkbox and disable control
                Me.CheckPivotLayerLabel2.Checked = False
                Me.CheckPivotLayerLabel2.Enabled = False
                'Reset Marker Styles ComboBox Control
                Me.CbxPivotMarkersFormat2.Enabled = False
                ' The marker combo ends disabled and empty even when the label box raised no
                ' event.
                Me.CbxPivotMarkersFormat2.ResetText()
            End If

        Catch ex As Exception

            ' An exception here can also come from the label box handler, since it runs inside
            ' this one.
            Log.Error(ex, "Error in CheckPivotLine2_CheckedChanged event")

        End Try

    End Sub

    Private Sub CheckPivotLine3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckPivotLine3.CheckedChanged

        Try

            ' Pivot 1 ListBox "Behaviour"
            If Me.CheckPivotLine3.Checked Then
                ' Mark Line as active
                Me.CbxDataPivotName3.Enabled = True
                Me.CbxDataPivotFormat3.Enabled = True
                Me.CheckPivotLayerLabel3.Enabled = True
            Else
                'Reset Line Name ComboBox Control
                Me.CbxDataPivotName3.Enabled = False
                Me.CbxDataPivotName3.SelectedIndex = -1
                Me.CbxDataPivotName3.Text = ""
                'Reset Marker ComboBox Control
                Me.CbxDataPivotFormat3.Enabled = False
                Me.CbxDataPivotFormat3.SelectedIndex = -1
                Me.CbxDataPivotFormat3.Text = ""
                'Reset Layer Label Checkbox and disable control
                Me.CheckPivotLayerLabel3.Checked = False
                Me.CheckPivotLayerLabel3.Enabled = False
                'Reset Marker Styles ComboBox Control
                Me.CbxPivotMarkersFormat3.Enabled = False
                Me.CbxPivotMarkersFormat3.ResetText()
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckPivotLine3_CheckedChanged event")

        End Try

    End Sub

    Private Sub CheckPivotLine4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckPivotLine4.CheckedChanged

        Try

            ' Pivot 1 ListBox "Behaviour"
            If Me.CheckPivotLine4.Checked Then
                ' Mark Line as active
                Me.CbxDataPivotName4.Enabled = True
                Me.CbxDataPivotFormat4.Enabled = True
                Me.CheckPivotLayerLabel4.Enabled = True
            Else
                'Reset Line Name ComboBox Control
                Me.CbxDataPivotName4.Enabled = False
                Me.CbxDataPivotName4.SelectedIndex = -1
                Me.CbxDataPivotName4.Text = ""
                'Reset Marker ComboBox Control
                Me.CbxDataPivotFormat4.Enabled = False
                Me.CbxDataPivotFormat4.SelectedIndex = -1
                Me.CbxDataPivotFormat4.Text = ""
                'Reset Layer Label Checkbox and disable control
                Me.CheckPivotLayerLabel4.Checked = False
                Me.CheckPivotLayerLabel4.Enabled = False
                'Reset Marker Styles ComboBox Control
                Me.CbxPivotMarkersFormat4.Enabled = False
                Me.CbxPivotMarkersFormat4.ResetText()
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckPivotLine4_CheckedChanged event")

        End Try

    End Sub

    Private Sub CheckPivotLine5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckPivotLine5.CheckedChanged

        Try

            ' Pivot 1 ListBox "Behaviour"
            If Me.CheckPivotLine5.Checked Then
                ' Mark Line as active
                Me.CbxDataPivotName5.Enabled = True
                Me.CbxDataPivotFormat5.Enabled = True
                Me.CheckPivotLayerLabel5.Enabled = True
            Else
                'Reset Line Name ComboBox Control
                Me.CbxDataPivotName5.Enabled = False
                Me.CbxDataPivotName5.SelectedIndex = -1
                Me.CbxDataPivotName5.Text = ""
                'Reset Marker ComboBox Control
                Me.CbxDataPivotFormat5.Enabled = False
                Me.CbxDataPivotFormat5.SelectedIndex = -1
                Me.CbxDataPivotFormat5.Text = ""
                'Reset Layer Label Checkbox and disable control
                Me.CheckPivotLayerLabel5.Checked = False
                Me.CheckPivotLayerLabel5.Enabled = False
                'Reset Marker Styles ComboBox Control
                Me.CbxPivotMarkersFormat5.Enabled = False
                Me.CbxPivotMarkersFormat5.ResetText()
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckPivotLine5_CheckedChanged event")

        End Try

    End Sub

    Private Sub CheckPivotLine6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckPivotLine6.CheckedChanged

        Try
            ' Pivot 1 ListBox "Behaviour"
            If Me.CheckPivotLine6.Checked Then
                ' Mark Line as active
                Me.CbxDataPivotName6.Enabled = True
                Me.CbxDataPivotFormat6.Enabled = True
                Me.CheckPivotLayerLabel6.Enabled = True

            Else
                'Reset Line Name ComboBox Control
                Me.CbxDataPivotName6.Enabled = False
                Me.CbxDataPivotName6.SelectedIndex = -1
                ' The trailing comment on this line describes the statements that follow, not the
                ' Text reset on this line.
                Me.CbxDataPivotName6.Text = ""                'Reset Marker ComboBox Control
                Me.CbxDataPivotFormat6.Enabled = False
                ' Same two-step reset as the name combo: clear the selection, then the typed text.
                Me.CbxDataPivotFormat6.SelectedIndex = -1
                Me.CbxDataPivotFormat6.Text = ""
                'Reset Layer Label Checkbox and disable control
                Me.CheckPivotLayerLabel6.Checked = False
                Me.CheckPivotLayerLabel6.Enabled = False
                'Reset Marker Styles ComboBox Control
                Me.CbxPivotMarkersFormat6.Enabled = False
                Me.CbxPivotMarkersFormat6.ResetText()
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckPivotLine6_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Layer label rows follow the same tick-enables, untick-clears rule, with a text box and two
    ''' buttons and no format combo.
    ''' </summary>
    Private Sub CheckLayerLabel1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayerLabel1.CheckedChanged

        Try

            If Me.CheckLayerLabel1.Checked Then
                ' Enable assosciated UI elements            
                Me.TxtLayerLabel1.Enabled = True
                Me.BtnLayerLabelAdd1.Enabled = True
                Me.BtnLayerLabelCancel1.Enabled = True
            Else
                ' Reset control and disable UI
                Me.TxtLayerLabel1.Enabled = False
                ' Unticking wipes the layer label text. Ticking again starts from empty.
                Me.TxtLayerLabel1.Text = ""
                Me.BtnLayerLabelAdd1.Enabled = False
                Me.BtnLayerLabelCancel1.Enabled = False
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckLayerLabel1_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same layer label pattern for CheckLayerLabel2.
    ''' </summary>
    Private Sub CheckLayerLabel2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayerLabel2.CheckedChanged

        Try

            If Me.CheckLayerLabel2.Checked Then
                ' Enable assosciated UI elements            
                Me.TxtLayerLabel2.Enabled = True
                Me.BtnLayerLabelAdd2.Enabled = True
                Me.BtnLayerLabelCancel2.Enabled = True
            Else
                ' Reset control and disable UI
                Me.TxtLayerLabel2.Enabled = False
                ' The text box is disabled before its text is cleared, as in the other rows.
                Me.TxtLayerLabel2.Text = ""
                Me.BtnLayerLabelAdd2.Enabled = False
                Me.BtnLayerLabelCancel2.Enabled = False
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CheckLayerLabel2_CheckedChanged event")

        End Try

    End Sub

End Class
