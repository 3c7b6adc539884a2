Partial Public Class TaskPanechartDataLabels

    ''' <summary>
    ''' Excel number format of an entry of the general label formats in CbxCustomFormat (the
    ''' list BtnApplyFormatDataLabels reads; 16 is Custom and never comes here), with the given
    ''' number of decimals. The format has a positive and a negative section, as the entry
    ''' shows them: "+100k | -100k" is +#,##0,"k";-#,##0,"k".
    ''' </summary>
    Private Function FormatTranslatorDataLabel(ByVal Index As Integer, ByVal Decimals As Integer) As String
        Dim num As String = "#,##0" & DecimalsPart(Decimals)
        ' Entries 0-11 are numbers in four sign styles (plain, +/-, -/+, no sign) times three
        ' scales (units, thousands, millions); 12-15 are percentages in the same sign styles.
        If Index >= 12 Then
            Dim pct As String = "0" & DecimalsPart(Decimals) & "%"
            Select Case Index
                Case 12 : Return pct & ";-" & pct
                Case 13 : Return "+" & pct & ";-" & pct
                Case 14 : Return "-" & pct & ";+" & pct
                Case Else : Return pct & ";" & pct
            End Select
        End If
        Dim scaled As String = num
        Select Case Index Mod 3
            Case 1 : scaled = num & ",""k"""
            Case 2 : scaled = num & ",,""M"""
        End Select
        Select Case Index \ 3
            Case 0 : Return scaled & ";-" & scaled
            Case 1 : Return "+" & scaled & ";-" & scaled
            Case 2 : Return "-" & scaled & ";+" & scaled
            Case Else : Return scaled & ";" & scaled
        End Select
    End Function

    ''' <summary>
    ''' Excel number format of an entry of the relative-variance label formats (0-7; 8 is
    ''' Custom). 0-3 show the sign of the value (+ for increases), 4-7 the reversed sign; the
    ''' "without sign" entries 1 and 5 show none. The unit is %, pp or bps as the entry reads.
    ''' </summary>
    Private Function FormatTranslatorDataLabelRelative(ByVal Index As Integer, ByVal Decimals As Integer) As String
        Dim num As String = "0" & DecimalsPart(Decimals)
        Dim unit As String
        Select Case Index Mod 4
            Case 2 : unit = num & """pp"""
            Case 3 : unit = num & """bps"""
            Case Else : unit = num & "%"
        End Select
        If Index Mod 4 = 1 Then Return unit & ";" & unit
        If Index < 4 Then Return "+" & unit & ";-" & unit
        Return "-" & unit & ";+" & unit
    End Function

    ''' <summary>".00" for 2 decimals, "" for none.</summary>
    Private Shared Function DecimalsPart(ByVal Decimals As Integer) As String
        If Decimals <= 0 Then Return ""
        Return "." & New String("0"c, Decimals)
    End Function

End Class
