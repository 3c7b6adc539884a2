' Fills owner-drawn pattern combo boxes from an ImageList, and copies chart formatting between the
' form's controls and five numbered style slots in My.Settings. SettingsLoad reads slot 0 to 4
' into text boxes, check boxes, colour buttons and numeric up-downs. SettingsSave reads those same
' controls back into the chosen slot, building each of its two fonts through FontCreator from a
' name box, a size box and four style check boxes. The controls are the only state the two share:
' a save writes whatever they hold at that moment, so loading and then saving one style writes
' back the values just loaded. A style number outside 0 to 4 matches no Case, so nothing changes.
' Each method catches any exception and logs it through Log; assignments made before the failure
' stay in place.
#Region " Imports "

Imports System.ComponentModel

Imports NLog

#End Region ' Imports

Partial Public Class FrmChtFontSize

    Inherits Form

#Region " Common declarations and fields "

#End Region

#Region " Methods "

    ' ------------------------------------
    ' Loading Patterns
    ' ------------------------------------
    Private Sub PatternsLoad(cbx As ComboBox, img As ImageList, line As Boolean)

        ' Any failure, such as a null ImageList, is logged below rather than raised. Because Clear
        ' runs first, a failure after it can leave the combo box empty.
        Try

            ' Clearing first means calling this again for the same combo box replaces the items
            ' instead of appending a second set.
            cbx.Items.Clear()

            ' One entry per image, so item index i lines up with image index i. With three images
            ' the items are "Item 0", "Item 1" and "Item 2". With zero images the array is empty,
            ' the loop does not run and AddRange adds nothing.
            Dim ar As String() = New String(img.Images.Count - 1) {}
            For i As Integer = 0 To img.Images.Count - 1 Step 1
                ar(i) = "Item " & i.ToString
            Next
            With cbx
                .Items.AddRange(ar)
                ' DropDownList stops the user typing free text, so a selection is always one of
                ' the indexed items.
                .DropDownStyle = ComboBoxStyle.DropDownList
                ' In OwnerDrawVariable mode the ComboBox raises MeasureItem and DrawItem for each
                ' item and does not paint the item text itself.
                .DrawMode = DrawMode.OwnerDrawVariable
                ' A line pattern box is exactly as wide as one image. Otherwise it gets 25 extra
                ' pixels: a 100-pixel image gives a 125-pixel box. In both cases the drop-down
                ' list itself stays at the image width.
                If line = True Then
                    .Width = img.ImageSize.Width
                Else
                    .Width = img.ImageSize.Width + 25
                End If
                ' Item height follows the image height so that each row can hold one full image.
                .ItemHeight = img.ImageSize.Height
                .DropDownWidth = img.ImageSize.Width
                ' Shows at most five patterns in the open list; beyond that the list scrolls.
                .MaxDropDownItems = 5

            End With

        Catch ex As Exception
            ' The exception is logged with a message and swallowed, so the form keeps running with
            ' whatever items were added before the failure.
            Log.Error(ex, "Error while loading patterns")
        End Try

    End Sub

    ' ------------------------------------
    ' Font Creation
    ' ------------------------------------
    Private Function FontCreator(Name As String, Size As Single, Bold As CheckBox, Italic As CheckBox, Underline As CheckBox, Strikeout As CheckBox)

        ' Each flag starts as Regular, which is zero in the FontStyle enum, so an unchecked box
        ' adds nothing when the flags are combined with Or below.
        Dim bld As FontStyle = FontStyle.Regular
        Dim itl As FontStyle = FontStyle.Regular
        Dim und As FontStyle = FontStyle.Regular
        Dim stk As FontStyle = FontStyle.Regular

        ' Each check box switches on exactly one FontStyle bit. Only the Checked property of the
        ' box is read.
        If Bold.Checked = True Then bld = FontStyle.Bold
        If Italic.Checked = True Then itl = FontStyle.Italic
        If Underline.Checked = True Then und = FontStyle.Underline
        If Strikeout.Checked = True Then stk = FontStyle.Strikeout

        ' With Bold and Underline checked this is Bold Or Regular Or Underline Or Regular, which
        ' equals Bold Or Underline. With nothing checked it stays Regular.
        Dim totstyle As FontStyle = bld Or itl Or und Or stk

        ' Callers pass the size as text, which is converted to Single on the way in. Non-numeric
        ' text throws there, and the caller's Try catches it. A family name that is not installed
        ' makes the Font constructor substitute a default family instead of failing.
        Return New Font(Name, Size, totstyle)

    End Function

    ' ------------------------------------
    ' Loading Settings
    ' ------------------------------------
    Private Sub SettingsLoad(Style As Integer, Scenario As Integer)

        ' A bad setting value is logged and stops the remaining assignments for that style,
        ' leaving the later controls showing their previous values.
        Try

            ' Every case makes the same nineteen assignments and differs only in the StyleN prefix
            ' of the settings it reads. A change to one case needs the same change in the other
            ' four and in SettingsSave.
            Select Case Style
                Case 0
                    BtnDLFontColor.BackColor = My.Settings.Style0FontDLabelsColor
                    TxtDLFontName.Text = My.Settings.Style0FontDLabelsFont.Name
                    ' The Single size becomes text through an implicit conversion that uses the
                    ' current culture, so 9.75 may show as "9,75" on a culture that uses a comma
                    ' decimal separator.
                    TxtDLFontSize.Text = My.Settings.Style0FontDLabelsFont.Size
                    ' The bold, italic, underline and strikeout boxes are set from the matching
                    ' style flags of the stored Font, which is the reverse of what FontCreator
                    ' does.
                    CbxDLFontBold.Checked = My.Settings.Style0FontDLabelsFont.Bold
                    CbxDLFontItalic.Checked = My.Settings.Style0FontDLabelsFont.Italic
                    CbxDLFontUnderline.Checked = My.Settings.Style0FontDLabelsFont.Underline
                    CbxDLFontStrike.Checked = My.Settings.Style0FontDLabelsFont.Strikeout
                    BtnCATFontColor.BackColor = My.Settings.Style0FontALabelsColor
                    TxtCATFontName.Text = My.Settings.Style0FontALabelsFont.Name
                    TxtCATFontSize.Text = My.Settings.Style0FontALabelsFont.Size
                    CbxCATFontBold.Checked = My.Settings.Style0FontALabelsFont.Bold
                    CbxCATFontItalic.Checked = My.Settings.Style0FontALabelsFont.Italic
                    CbxCATFontUnderline.Checked = My.Settings.Style0FontALabelsFont.Underline
                    CbxCATFontStrike.Checked = My.Settings.Style0FontALabelsFont.Strikeout
                    ' Setting a NumericUpDown Value outside its Minimum and Maximum throws
                    ' ArgumentOutOfRangeException. That skips the outline settings below, and the
                    ' exception is logged.
                    UpDownChartHeightWidth.Value = My.Settings.Style0ChartHeightWidth
                    UpDownChartSize.Value = My.Settings.Style0ChartSize
                    CheckOutline.Checked = My.Settings.Style0DataLabelsOutlineCheck
                    UpDownOutlineRadius.Value = My.Settings.Style0DataLabelsOutlineRadius
                    ' The colour button's BackColor serves as the place where the colour is held;
                    ' SettingsSave reads it back from the same property.
                    BtnOutlineColor.BackColor = My.Settings.Style0DataLabelsOutlineColor

                Case 1
                    BtnDLFontColor.BackColor = My.Settings.Style1FontDLabelsColor
                    TxtDLFontName.Text = My.Settings.Style1FontDLabelsFont.Name
                    TxtDLFontSize.Text = My.Settings.Style1FontDLabelsFont.Size
                    CbxDLFontBold.Checked = My.Settings.Style1FontDLabelsFont.Bold
                    CbxDLFontItalic.Checked = My.Settings.Style1FontDLabelsFont.Italic
                    CbxDLFontUnderline.Checked = My.Settings.Style1FontDLabelsFont.Underline
                    CbxDLFontStrike.Checked = My.Settings.Style1FontDLabelsFont.Strikeout
                    BtnCATFontColor.BackColor = My.Settings.Style1FontALabelsColor
                    TxtCATFontName.Text = My.Settings.Style1FontALabelsFont.Name
                    TxtCATFontSize.Text = My.Settings.Style1FontALabelsFont.Size
                    CbxCATFontBold.Checked = My.Settings.Style1FontALabelsFont.Bold
                    CbxCATFontItalic.Checked = My.Settings.Style1FontALabelsFont.Italic
                    CbxCATFontUnderline.Checked = My.Settings.Style1FontALabelsFont.Underline
                    CbxCATFontStrike.Checked = My.Settings.Style1FontALabelsFont.Strikeout
                    UpDownChartHeightWidth.Value = My.Settings.Style1ChartHeightWidth
                    UpDownChartSize.Value = My.Settings.Style1ChartSize
                    CheckOutline.Checked = My.Settings.Style1DataLabelsOutlineCheck
                    UpDownOutlineRadius.Value = My.Settings.Style1DataLabelsOutlineRadius
                    BtnOutlineColor.BackColor = My.Settings.Style1DataLabelsOutlineColor

                ' Same mapping as style 0, read from the Style2 settings.
                Case 2
                    BtnDLFontColor.BackColor = My.Settings.Style2FontDLabelsColor
                    TxtDLFontName.Text = My.Settings.Style2FontDLabelsFont.Name
                    TxtDLFontSize.Text = My.Settings.Style2FontDLabelsFont.Size
                    CbxDLFontBold.Checked = My.Settings.Style2FontDLabelsFont.Bold
                    CbxDLFontItalic.Checked = My.Settings.Style2FontDLabelsFont.Italic
                    CbxDLFontUnderline.Checked = My.Settings.Style2FontDLabelsFont.Underline
                    CbxDLFontStrike.Checked = My.Settings.Style2FontDLabelsFont.Strikeout
                    BtnCATFontColor.BackColor = My.Settings.Style2FontALabelsColor
                    TxtCATFontName.Text = My.Settings.Style2FontALabelsFont.Name
                    TxtCATFontSize.Text = My.Settings.Style2FontALabelsFont.Size
                    CbxCATFontBold.Checked = My.Settings.Style2FontALabelsFont.Bold
                    CbxCATFontItalic.Checked = My.Settings.Style2FontALabelsFont.Italic
                    CbxCATFontUnderline.Checked = My.Settings.Style2FontALabelsFont.Underline
                    CbxCATFontStrike.Checked = My.Settings.Style2FontALabelsFont.Strikeout
                    UpDownChartHeightWidth.Value = My.Settings.Style2ChartHeightWidth
                    UpDownChartSize.Value = My.Settings.Style2ChartSize
                    CheckOutline.Checked = My.Settings.Style2DataLabelsOutlineCheck
                    UpDownOutlineRadius.Value = My.Settings.Style2DataLabelsOutlineRadius
                    BtnOutlineColor.BackColor = My.Settings.Style2DataLabelsOutlineColor

                Case 3
                    BtnDLFontColor.BackColor = My.Settings.Style3FontDLabelsColor
                    TxtDLFontName.Text = My.Settings.Style3FontDLabelsFont.Name
                    TxtDLFontSize.Text = My.Settings.Style3FontDLabelsFont.Size
                    CbxDLFontBold.Checked = My.Settings.Style3FontDLabelsFont.Bold
                    CbxDLFontItalic.Checked = My.Settings.Style3FontDLabelsFont.Italic
                    CbxDLFontUnderline.Checked = My.Settings.Style3FontDLabelsFont.Underline
                    CbxDLFontStrike.Checked = My.Settings.Style3FontDLabelsFont.Strikeout
                    BtnCATFontColor.BackColor = My.Settings.Style3FontALabelsColor
                    TxtCATFontName.Text = My.Settings.Style3FontALabelsFont.Name
                    TxtCATFontSize.Text = My.Settings.Style3FontALabelsFont.Size
                    CbxCATFontBold.Checked = My.Settings.Style3FontALabelsFont.Bold
                    CbxCATFontItalic.Checked = My.Settings.Style3FontALabelsFont.Italic
                    CbxCATFontUnderline.Checked = My.Settings.Style3FontALabelsFont.Underline
                    CbxCATFontStrike.Checked = My.Settings.Style3FontALabelsFont.Strikeout
                    UpDownChartHeightWidth.Value = My.Settings.Style3ChartHeightWidth
                    UpDownChartSize.Value = My.Settings.Style3ChartSize
                    CheckOutline.Checked = My.Settings.Style3DataLabelsOutlineCheck
                    UpDownOutlineRadius.Value = My.Settings.Style3DataLabelsOutlineRadius
                    BtnOutlineColor.BackColor = My.Settings.Style3DataLabelsOutlineColor

                ' Last slot handled; there is no Case Else, so any other style number leaves the
                ' controls untouched.
                Case 4
                    BtnDLFontColor.BackColor = My.Settings.Style4FontDLabelsColor
                    TxtDLFontName.Text = My.Settings.Style4FontDLabelsFont.Name
                    TxtDLFontSize.Text = My.Settings.Style4FontDLabelsFont.Size
                    CbxDLFontBold.Checked = My.Settings.Style4FontDLabelsFont.Bold
                    CbxDLFontItalic.Checked = My.Settings.Style4FontDLabelsFont.Italic
                    CbxDLFontUnderline.Checked = My.Settings.Style4FontDLabelsFont.Underline
                    CbxDLFontStrike.Checked = My.Settings.Style4FontDLabelsFont.Strikeout
                    BtnCATFontColor.BackColor = My.Settings.Style4FontALabelsColor
                    TxtCATFontName.Text = My.Settings.Style4FontALabelsFont.Name
                    TxtCATFontSize.Text = My.Settings.Style4FontALabelsFont.Size
                    CbxCATFontBold.Checked = My.Settings.Style4FontALabelsFont.Bold
                    CbxCATFontItalic.Checked = My.Settings.Style4FontALabelsFont.Italic
                    CbxCATFontUnderline.Checked = My.Settings.Style4FontALabelsFont.Underline
                    CbxCATFontStrike.Checked = My.Settings.Style4FontALabelsFont.Strikeout
                    UpDownChartHeightWidth.Value = My.Settings.Style4ChartHeightWidth
                    UpDownChartSize.Value = My.Settings.Style4ChartSize
                    CheckOutline.Checked = My.Settings.Style4DataLabelsOutlineCheck
                    UpDownOutlineRadius.Value = My.Settings.Style4DataLabelsOutlineRadius
                    BtnOutlineColor.BackColor = My.Settings.Style4DataLabelsOutlineColor
            End Select

        Catch ex As Exception
            ' Logged and swallowed, so a partly loaded style can show mixed values from this slot
            ' and from whatever the controls held before.
            Log.Error(ex, "Error while loading settings")
        End Try
    End Sub

    ' ------------------------------------
    ' Saving Settings
    ' ------------------------------------
    Private Sub SettingsSave(Style As Integer, Scenario As Integer)

        ' Values are only assigned to My.Settings in memory; nothing in this method calls
        ' My.Settings.Save.
        Try

            ' Style picks which slot is overwritten; a number outside 0 to 4 writes nothing.
            Select Case Style
                Case 0
                    ' The fonts are built before any other value. Invalid size text in the first
                    ' call leaves the whole slot unchanged. If only the second font fails, the
                    ' first font has already been stored but the colours and numbers have not.
                    My.Settings.Style0FontDLabelsFont = FontCreator(TxtDLFontName.Text, TxtDLFontSize.Text, CbxDLFontBold, CbxDLFontItalic, CbxDLFontUnderline, CbxDLFontStrike)
                    My.Settings.Style0FontALabelsFont = FontCreator(TxtCATFontName.Text, TxtCATFontSize.Text, CbxCATFontBold, CbxCATFontItalic, CbxCATFontUnderline, CbxCATFontStrike)
                    ' Colours are taken from the BackColor of the buttons that SettingsLoad
                    ' filled.
                    My.Settings.Style0FontDLabelsColor = BtnDLFontColor.BackColor
                    My.Settings.Style0FontALabelsColor = BtnCATFontColor.BackColor
                    ' NumericUpDown.Value is a Decimal and is converted implicitly to the type of
                    ' the setting.
                    My.Settings.Style0ChartHeightWidth = UpDownChartHeightWidth.Value
                    My.Settings.Style0ChartSize = UpDownChartSize.Value
                    ' The outline check, radius and colour are stored together so that
                    ' SettingsLoad restores them as one set.
                    My.Settings.Style0DataLabelsOutlineCheck = CheckOutline.Checked
                    My.Settings.Style0DataLabelsOutlineRadius = UpDownOutlineRadius.Value
                    My.Settings.Style0DataLabelsOutlineColor = BtnOutlineColor.BackColor

                Case 1
                    My.Settings.Style1FontDLabelsFont = FontCreator(TxtDLFontName.Text, TxtDLFontSize.Text, CbxDLFontBold, CbxDLFontItalic, CbxDLFontUnderline, CbxDLFontStrike)
                    My.Settings.Style1FontALabelsFont = FontCreator(TxtCATFontName.Text, TxtCATFontSize.Text, CbxCATFontBold, CbxCATFontItalic, CbxCATFontUnderline, CbxCATFontStrike)
                    My.Settings.Style1FontDLabelsColor = BtnDLFontColor.BackColor
                    My.Settings.Style1FontALabelsColor = BtnCATFontColor.BackColor
                    My.Settings.Style1ChartHeightWidth = UpDownChartHeightWidth.Value
                    My.Settings.Style1ChartSize = UpDownChartSize.Value
                    My.Settings.Style1DataLabelsOutlineCheck = CheckOutline.Checked
                    My.Settings.Style1DataLabelsOutlineRadius = UpDownOutlineRadius.Value
                    My.Settings.Style1DataLabelsOutlineColor = BtnOutlineColor.BackColor

                Case 2
                    My.Settings.Style2FontDLabelsFont = FontCreator(TxtDLFontName.Text, TxtDLFontSize.Text, CbxDLFontBold, CbxDLFontItalic, CbxDLFontUnderline, CbxDLFontStrike)
                    My.Settings.Style2FontALabelsFont = FontCreator(TxtCATFontName.Text, TxtCATFontSize.Text, CbxCATFontBold, CbxCATFontItalic, CbxCATFontUnderline, CbxCATFontStrike)
                    My.Settings.Style2FontDLabelsColor = BtnDLFontColor.BackColor
                    My.Settings.Style2FontALabelsColor = BtnCATFontColor.BackColor
                    My.Settings.Style2ChartHeightWidth = UpDownChartHeightWidth.Value
                    My.Settings.Style2ChartSize = UpDownChartSize.Value
                    My.Settings.Style2DataLabelsOutlineCheck = CheckOutline.Checked
                    My.Settings.Style2DataLabelsOutlineRadius = UpDownOutlineRadius.Value
                    My.Settings.Style2DataLabelsOutlineColor = BtnOutlineColor.BackColor

                Case 3
                    My.Settings.Style3FontDLabelsFont = FontCreator(TxtDLFontName.Text, TxtDLFontSize.Text, CbxDLFontBold, CbxDLFontItalic, CbxDLFontUnderline, CbxDLFontStrike)
                    My.Settings.Style3FontALabelsFont = FontCreator(TxtCATFontName.Text, TxtCATFontSize.Text, CbxCATFontBold, CbxCATFontItalic, CbxCATFontUnderline, CbxCATFontStrike)
                    My.Settings.Style3FontDLabelsColor = BtnDLFontColor.BackColor
                    My.Settings.Style3FontALabelsColor = BtnCATFontColor.BackColor
                    My.Settings.Style3ChartHeightWidth = UpDownChartHeightWidth.Value
                    My.Settings.Style3ChartSize = UpDownChartSize.Value
                    My.Settings.Style3DataLabelsOutlineCheck = CheckOutline.Checked
                    My.Settings.Style3DataLabelsOutlineRadius = UpDownOutlineRadius.Value
                    My.Settings.Style3DataLabelsOutlineColor = BtnOutlineColor.BackColor

                Case 4
                    My.Settings.Style4FontDLabelsFont = FontCreator(TxtDLFontName.Text, TxtDLFontSize.Text, CbxDLFontBold, CbxDLFontItalic, CbxDLFontUnderline, CbxDLFontStrike)
                    My.Settings.Style4FontALabelsFont = FontCreator(TxtCATFontName.Text, TxtCATFontSize.Text, CbxCATFontBold, CbxCATFontItalic, CbxCATFontUnderline, CbxCATFontStrike)
                    My.Settings.Style4FontDLabelsColor = BtnDLFontColor.BackColor
                    My.Settings.Style4FontALabelsColor = BtnCATFontColor.BackColor
                    My.Settings.Style4ChartHeightWidth = UpDownChartHeightWidth.Value
                    My.Settings.Style4ChartSize = UpDownChartSize.Value
                    My.Settings.Style4DataLabelsOutlineCheck = CheckOutline.Checked
                    My.Settings.Style4DataLabelsOutlineRadius = UpDownOutlineRadius.Value
                    My.Settings.Style4DataLabelsOutlineColor = BtnOutlineColor.BackColor
            End Select


        Catch ex As Exception
            ' A failure here is logged and swallowed, so the caller is not told that the slot may
            ' hold only part of the new values.
            Log.Error(ex, "Error while saving settings")
        End Try
    End Sub

#End Region

End Class
