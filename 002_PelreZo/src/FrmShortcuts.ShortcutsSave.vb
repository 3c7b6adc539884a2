Partial Public Class FrmShortcuts
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the edited list, then copies every row into My.Settings, persists the settings and
    ''' applies them. Nothing is written if either check stops the save. The list must hold exactly
    ''' the 182 rows that the assignments below read, in their fixed order.
    ''' </summary>
    Private Sub ShortcutsSave()
        ' Any exception from the checks, the row reads, Save or ShortcutsAssignment ends up in the
        ' Catch below. No later step runs after the one that threw.
        Try
            '-----------------------------------------------
            'Check for duplicate shortcuts
            '-----------------------------------------------
            If ShortcutDuplicateCheck() Then
                ' A True result from ShortcutDuplicateCheck does not by itself block saving. The
                ' save goes on only if ShortcutDuplicateList also returns True. When the first
                ' check returns False, the second is never called.
                If Not ShortcutDuplicateList() Then
                    ' Leaving here happens before any My.Settings property is touched, so the
                    ' stored shortcuts stay exactly as they were.
                    Exit Sub
                End If
            End If

            '-----------------------------------------------
            'Check for Enter key assignment
            '-----------------------------------------------
            If Not ShortcutButtonCheck() Then
                ' The Enter key check runs after the duplicate check. A list that has duplicates
                ' and also fails this check can reach this message only if ShortcutDuplicateList
                ' let the save continue.
                MsgBox(VELBENO_Language.MsgShortcutsNoButtonInListView, vbInformation, VELBENO_Language.MsgBoxTITLE)
                ' As with the duplicate exit, no setting has been assigned yet, so returning here
                ' leaves stored and in-memory settings unchanged.
                Exit Sub
            End If

            '-----------------------------------------------
            'Write the assignment to the settings
            '-----------------------------------------------
            My.Settings.AdxShortcut1 = ShortcutTranslator(LvShortcuts.Items(0).SubItems(2).Text, True)
            ' This block and the line above copy column 2 of each row through ShortcutTranslator,
            ' always with True as the second argument. Row index and setting number are not a
            ' simple offset. Rows 0 to 122 go to settings 1 to 123, so row r becomes setting r +
            ' 1; for example row 9 becomes AdxShortcut10. From row 123 on, the numbers jump, as
            ' marked at the breaks below. Inserting, removing or reordering a list row shifts
            ' every later row onto a different setting.
            My.Settings.AdxShortcut2 = ShortcutTranslator(LvShortcuts.Items(1).SubItems(2).Text, True)
            My.Settings.AdxShortcut3 = ShortcutTranslator(LvShortcuts.Items(2).SubItems(2).Text, True)
            My.Settings.AdxShortcut4 = ShortcutTranslator(LvShortcuts.Items(3).SubItems(2).Text, True)
            My.Settings.AdxShortcut5 = ShortcutTranslator(LvShortcuts.Items(4).SubItems(2).Text, True)
            ' Each line names its row and its setting with literal numbers and shares no counter
            ' with the other lines. Moving a line changes only when that setting is written, not
            ' which row feeds it. Editing one literal changes the mapping for that one setting
            ' alone.
            My.Settings.AdxShortcut6 = ShortcutTranslator(LvShortcuts.Items(5).SubItems(2).Text, True)
            My.Settings.AdxShortcut7 = ShortcutTranslator(LvShortcuts.Items(6).SubItems(2).Text, True)
            My.Settings.AdxShortcut8 = ShortcutTranslator(LvShortcuts.Items(7).SubItems(2).Text, True)
            My.Settings.AdxShortcut9 = ShortcutTranslator(LvShortcuts.Items(8).SubItems(2).Text, True)
            My.Settings.AdxShortcut10 = ShortcutTranslator(LvShortcuts.Items(9).SubItems(2).Text, True)
            ' The setting receives only what ShortcutTranslator returns for the cell text, not the
            ' cell text itself. Row 10 here feeds AdxShortcut11. SubItems is zero-based and
            ' SubItems(0) holds the item's own text, so index 2 is the third column. A row with
            ' fewer columns makes the read throw ArgumentOutOfRangeException, which lands in the
            ' Catch.
            My.Settings.AdxShortcut11 = ShortcutTranslator(LvShortcuts.Items(10).SubItems(2).Text, True)
            My.Settings.AdxShortcut12 = ShortcutTranslator(LvShortcuts.Items(11).SubItems(2).Text, True)
            My.Settings.AdxShortcut13 = ShortcutTranslator(LvShortcuts.Items(12).SubItems(2).Text, True)
            My.Settings.AdxShortcut14 = ShortcutTranslator(LvShortcuts.Items(13).SubItems(2).Text, True)
            My.Settings.AdxShortcut15 = ShortcutTranslator(LvShortcuts.Items(14).SubItems(2).Text, True)
            ' Row 15 feeds AdxShortcut16. The row's checkbox plays no part in this block, so the
            ' key text of an unchecked row is still translated and assigned here. Its on/off state
            ' is written separately in the second block.
            My.Settings.AdxShortcut16 = ShortcutTranslator(LvShortcuts.Items(15).SubItems(2).Text, True)
            My.Settings.AdxShortcut17 = ShortcutTranslator(LvShortcuts.Items(16).SubItems(2).Text, True)
            My.Settings.AdxShortcut18 = ShortcutTranslator(LvShortcuts.Items(17).SubItems(2).Text, True)
            My.Settings.AdxShortcut19 = ShortcutTranslator(LvShortcuts.Items(18).SubItems(2).Text, True)
            My.Settings.AdxShortcut20 = ShortcutTranslator(LvShortcuts.Items(19).SubItems(2).Text, True)
            ' Assigning to a My.Settings property changes only the settings object held in memory.
            ' The value reaches the stored user settings only when My.Settings.Save runs, after
            ' both blocks have finished.
            My.Settings.AdxShortcut21 = ShortcutTranslator(LvShortcuts.Items(20).SubItems(2).Text, True)
            My.Settings.AdxShortcut22 = ShortcutTranslator(LvShortcuts.Items(21).SubItems(2).Text, True)
            My.Settings.AdxShortcut23 = ShortcutTranslator(LvShortcuts.Items(22).SubItems(2).Text, True)
            My.Settings.AdxShortcut24 = ShortcutTranslator(LvShortcuts.Items(23).SubItems(2).Text, True)
            My.Settings.AdxShortcut25 = ShortcutTranslator(LvShortcuts.Items(24).SubItems(2).Text, True)
            My.Settings.AdxShortcut26 = ShortcutTranslator(LvShortcuts.Items(25).SubItems(2).Text, True)
            My.Settings.AdxShortcut27 = ShortcutTranslator(LvShortcuts.Items(26).SubItems(2).Text, True)
            My.Settings.AdxShortcut28 = ShortcutTranslator(LvShortcuts.Items(27).SubItems(2).Text, True)
            My.Settings.AdxShortcut29 = ShortcutTranslator(LvShortcuts.Items(28).SubItems(2).Text, True)
            My.Settings.AdxShortcut30 = ShortcutTranslator(LvShortcuts.Items(29).SubItems(2).Text, True)
            ' If ShortcutTranslator throws for one row's text, control jumps straight to the
            ' Catch. Settings for earlier rows then hold their new values in memory, later ones
            ' keep their old values, and Save is not called. Code that reads My.Settings
            ' afterwards sees that mix.
            My.Settings.AdxShortcut31 = ShortcutTranslator(LvShortcuts.Items(30).SubItems(2).Text, True)
            My.Settings.AdxShortcut32 = ShortcutTranslator(LvShortcuts.Items(31).SubItems(2).Text, True)
            My.Settings.AdxShortcut33 = ShortcutTranslator(LvShortcuts.Items(32).SubItems(2).Text, True)
            My.Settings.AdxShortcut34 = ShortcutTranslator(LvShortcuts.Items(33).SubItems(2).Text, True)
            My.Settings.AdxShortcut35 = ShortcutTranslator(LvShortcuts.Items(34).SubItems(2).Text, True)
            My.Settings.AdxShortcut36 = ShortcutTranslator(LvShortcuts.Items(35).SubItems(2).Text, True)
            My.Settings.AdxShortcut37 = ShortcutTranslator(LvShortcuts.Items(36).SubItems(2).Text, True)
            My.Settings.AdxShortcut38 = ShortcutTranslator(LvShortcuts.Items(37).SubItems(2).Text, True)
            My.Settings.AdxShortcut39 = ShortcutTranslator(LvShortcuts.Items(38).SubItems(2).Text, True)
            My.Settings.AdxShortcut40 = ShortcutTranslator(LvShortcuts.Items(39).SubItems(2).Text, True)
            ' Row 40 feeds AdxShortcut41. ShortcutDuplicateList can let the save continue, so two
            ' rows in this block may carry the same key text. Each is then translated and stored
            ' on its own setting with no further check.
            My.Settings.AdxShortcut41 = ShortcutTranslator(LvShortcuts.Items(40).SubItems(2).Text, True)
            My.Settings.AdxShortcut42 = ShortcutTranslator(LvShortcuts.Items(41).SubItems(2).Text, True)
            My.Settings.AdxShortcut43 = ShortcutTranslator(LvShortcuts.Items(42).SubItems(2).Text, True)
            My.Settings.AdxShortcut44 = ShortcutTranslator(LvShortcuts.Items(43).SubItems(2).Text, True)
            My.Settings.AdxShortcut45 = ShortcutTranslator(LvShortcuts.Items(44).SubItems(2).Text, True)
            My.Settings.AdxShortcut46 = ShortcutTranslator(LvShortcuts.Items(45).SubItems(2).Text, True)
            My.Settings.AdxShortcut47 = ShortcutTranslator(LvShortcuts.Items(46).SubItems(2).Text, True)
            My.Settings.AdxShortcut48 = ShortcutTranslator(LvShortcuts.Items(47).SubItems(2).Text, True)
            My.Settings.AdxShortcut49 = ShortcutTranslator(LvShortcuts.Items(48).SubItems(2).Text, True)
            My.Settings.AdxShortcut50 = ShortcutTranslator(LvShortcuts.Items(49).SubItems(2).Text, True)
            ' Row 50 feeds AdxShortcut51. ShortcutTranslator is called once per row, 182 times in
            ' one save, each time with the same True flag. Any cost or side effect it has is
            ' repeated for every row.
            My.Settings.AdxShortcut51 = ShortcutTranslator(LvShortcuts.Items(50).SubItems(2).Text, True)
            My.Settings.AdxShortcut52 = ShortcutTranslator(LvShortcuts.Items(51).SubItems(2).Text, True)
            My.Settings.AdxShortcut53 = ShortcutTranslator(LvShortcuts.Items(52).SubItems(2).Text, True)
            My.Settings.AdxShortcut54 = ShortcutTranslator(LvShortcuts.Items(53).SubItems(2).Text, True)
            My.Settings.AdxShortcut55 = ShortcutTranslator(LvShortcuts.Items(54).SubItems(2).Text, True)
            My.Settings.AdxShortcut56 = ShortcutTranslator(LvShortcuts.Items(55).SubItems(2).Text, True)
            My.Settings.AdxShortcut57 = ShortcutTranslator(LvShortcuts.Items(56).SubItems(2).Text, True)
            My.Settings.AdxShortcut58 = ShortcutTranslator(LvShortcuts.Items(57).SubItems(2).Text, True)
            My.Settings.AdxShortcut59 = ShortcutTranslator(LvShortcuts.Items(58).SubItems(2).Text, True)
            My.Settings.AdxShortcut60 = ShortcutTranslator(LvShortcuts.Items(59).SubItems(2).Text, True)
            ' Row 60 feeds AdxShortcut61. The list is read only by position and never by the text
            ' in its other columns. The mapping therefore holds only while each row keeps the
            ' position written here.
            My.Settings.AdxShortcut61 = ShortcutTranslator(LvShortcuts.Items(60).SubItems(2).Text, True)
            My.Settings.AdxShortcut62 = ShortcutTranslator(LvShortcuts.Items(61).SubItems(2).Text, True)
            My.Settings.AdxShortcut63 = ShortcutTranslator(LvShortcuts.Items(62).SubItems(2).Text, True)
            My.Settings.AdxShortcut64 = ShortcutTranslator(LvShortcuts.Items(63).SubItems(2).Text, True)
            My.Settings.AdxShortcut65 = ShortcutTranslator(LvShortcuts.Items(64).SubItems(2).Text, True)
            My.Settings.AdxShortcut66 = ShortcutTranslator(LvShortcuts.Items(65).SubItems(2).Text, True)
            My.Settings.AdxShortcut67 = ShortcutTranslator(LvShortcuts.Items(66).SubItems(2).Text, True)
            My.Settings.AdxShortcut68 = ShortcutTranslator(LvShortcuts.Items(67).SubItems(2).Text, True)
            My.Settings.AdxShortcut69 = ShortcutTranslator(LvShortcuts.Items(68).SubItems(2).Text, True)
            My.Settings.AdxShortcut70 = ShortcutTranslator(LvShortcuts.Items(69).SubItems(2).Text, True)
            ' Row 70 feeds AdxShortcut71. No row text is trimmed or tested in this block. Whatever
            ' handling the text needs happens inside ShortcutTranslator or in the checks at the
            ' top of the method.
            My.Settings.AdxShortcut71 = ShortcutTranslator(LvShortcuts.Items(70).SubItems(2).Text, True)
            My.Settings.AdxShortcut72 = ShortcutTranslator(LvShortcuts.Items(71).SubItems(2).Text, True)
            My.Settings.AdxShortcut73 = ShortcutTranslator(LvShortcuts.Items(72).SubItems(2).Text, True)
            My.Settings.AdxShortcut74 = ShortcutTranslator(LvShortcuts.Items(73).SubItems(2).Text, True)
            My.Settings.AdxShortcut75 = ShortcutTranslator(LvShortcuts.Items(74).SubItems(2).Text, True)
            My.Settings.AdxShortcut76 = ShortcutTranslator(LvShortcuts.Items(75).SubItems(2).Text, True)
            My.Settings.AdxShortcut77 = ShortcutTranslator(LvShortcuts.Items(76).SubItems(2).Text, True)
            My.Settings.AdxShortcut78 = ShortcutTranslator(LvShortcuts.Items(77).SubItems(2).Text, True)
            My.Settings.AdxShortcut79 = ShortcutTranslator(LvShortcuts.Items(78).SubItems(2).Text, True)
            My.Settings.AdxShortcut80 = ShortcutTranslator(LvShortcuts.Items(79).SubItems(2).Text, True)
            ' Row 80 feeds AdxShortcut81. By the time this runs, the Enter key check has passed.
            ' The duplicate check has either passed or been overridden through
            ' ShortcutDuplicateList.
            My.Settings.AdxShortcut81 = ShortcutTranslator(LvShortcuts.Items(80).SubItems(2).Text, True)
            My.Settings.AdxShortcut82 = ShortcutTranslator(LvShortcuts.Items(81).SubItems(2).Text, True)
            My.Settings.AdxShortcut83 = ShortcutTranslator(LvShortcuts.Items(82).SubItems(2).Text, True)
            My.Settings.AdxShortcut84 = ShortcutTranslator(LvShortcuts.Items(83).SubItems(2).Text, True)
            My.Settings.AdxShortcut85 = ShortcutTranslator(LvShortcuts.Items(84).SubItems(2).Text, True)
            My.Settings.AdxShortcut86 = ShortcutTranslator(LvShortcuts.Items(85).SubItems(2).Text, True)
            My.Settings.AdxShortcut87 = ShortcutTranslator(LvShortcuts.Items(86).SubItems(2).Text, True)
            My.Settings.AdxShortcut88 = ShortcutTranslator(LvShortcuts.Items(87).SubItems(2).Text, True)
            My.Settings.AdxShortcut89 = ShortcutTranslator(LvShortcuts.Items(88).SubItems(2).Text, True)
            My.Settings.AdxShortcut90 = ShortcutTranslator(LvShortcuts.Items(89).SubItems(2).Text, True)
            ' Row 90 feeds AdxShortcut91. Within this first run, each setting number stays one
            ' above the row index only up to AdxShortcut123. Past that point the rule stops
            ' holding, so a new setting added after 123 has to fit around the breaks below.
            My.Settings.AdxShortcut91 = ShortcutTranslator(LvShortcuts.Items(90).SubItems(2).Text, True)
            My.Settings.AdxShortcut92 = ShortcutTranslator(LvShortcuts.Items(91).SubItems(2).Text, True)
            My.Settings.AdxShortcut93 = ShortcutTranslator(LvShortcuts.Items(92).SubItems(2).Text, True)
            My.Settings.AdxShortcut94 = ShortcutTranslator(LvShortcuts.Items(93).SubItems(2).Text, True)
            My.Settings.AdxShortcut95 = ShortcutTranslator(LvShortcuts.Items(94).SubItems(2).Text, True)
            My.Settings.AdxShortcut96 = ShortcutTranslator(LvShortcuts.Items(95).SubItems(2).Text, True)
            My.Settings.AdxShortcut97 = ShortcutTranslator(LvShortcuts.Items(96).SubItems(2).Text, True)
            My.Settings.AdxShortcut98 = ShortcutTranslator(LvShortcuts.Items(97).SubItems(2).Text, True)
            My.Settings.AdxShortcut99 = ShortcutTranslator(LvShortcuts.Items(98).SubItems(2).Text, True)
            My.Settings.AdxShortcut100 = ShortcutTranslator(LvShortcuts.Items(99).SubItems(2).Text, True)
            ' Row 100 feeds AdxShortcut101. Every line in this block has the same shape and
            ' differs only in its two literals. A wrong literal sends a row to another setting and
            ' leaves the intended setting unwritten in this save, and nothing at run time reports
            ' it.
            My.Settings.AdxShortcut101 = ShortcutTranslator(LvShortcuts.Items(100).SubItems(2).Text, True)
            My.Settings.AdxShortcut102 = ShortcutTranslator(LvShortcuts.Items(101).SubItems(2).Text, True)
            My.Settings.AdxShortcut103 = ShortcutTranslator(LvShortcuts.Items(102).SubItems(2).Text, True)
            My.Settings.AdxShortcut104 = ShortcutTranslator(LvShortcuts.Items(103).SubItems(2).Text, True)
            My.Settings.AdxShortcut105 = ShortcutTranslator(LvShortcuts.Items(104).SubItems(2).Text, True)
            My.Settings.AdxShortcut106 = ShortcutTranslator(LvShortcuts.Items(105).SubItems(2).Text, True)
            My.Settings.AdxShortcut107 = ShortcutTranslator(LvShortcuts.Items(106).SubItems(2).Text, True)
            My.Settings.AdxShortcut108 = ShortcutTranslator(LvShortcuts.Items(107).SubItems(2).Text, True)
            My.Settings.AdxShortcut109 = ShortcutTranslator(LvShortcuts.Items(108).SubItems(2).Text, True)
            My.Settings.AdxShortcut110 = ShortcutTranslator(LvShortcuts.Items(109).SubItems(2).Text, True)
            ' Row 110 feeds AdxShortcut111.
            My.Settings.AdxShortcut111 = ShortcutTranslator(LvShortcuts.Items(110).SubItems(2).Text, True)
            My.Settings.AdxShortcut112 = ShortcutTranslator(LvShortcuts.Items(111).SubItems(2).Text, True)
            My.Settings.AdxShortcut113 = ShortcutTranslator(LvShortcuts.Items(112).SubItems(2).Text, True)
            My.Settings.AdxShortcut114 = ShortcutTranslator(LvShortcuts.Items(113).SubItems(2).Text, True)
            My.Settings.AdxShortcut115 = ShortcutTranslator(LvShortcuts.Items(114).SubItems(2).Text, True)
            My.Settings.AdxShortcut116 = ShortcutTranslator(LvShortcuts.Items(115).SubItems(2).Text, True)
            My.Settings.AdxShortcut117 = ShortcutTranslator(LvShortcuts.Items(116).SubItems(2).Text, True)
            My.Settings.AdxShortcut118 = ShortcutTranslator(LvShortcuts.Items(117).SubItems(2).Text, True)
            My.Settings.AdxShortcut119 = ShortcutTranslator(LvShortcuts.Items(118).SubItems(2).Text, True)
            My.Settings.AdxShortcut120 = ShortcutTranslator(LvShortcuts.Items(119).SubItems(2).Text, True)
            My.Settings.AdxShortcut121 = ShortcutTranslator(LvShortcuts.Items(120).SubItems(2).Text, True)
            My.Settings.AdxShortcut122 = ShortcutTranslator(LvShortcuts.Items(121).SubItems(2).Text, True)
            ' Row 122 feeds AdxShortcut123, the last setting reached by the r + 1 rule. Setting
            ' 124 is not written next, because the following two rows skip ahead.
            My.Settings.AdxShortcut123 = ShortcutTranslator(LvShortcuts.Items(122).SubItems(2).Text, True)
            ' First break in the numbering. Rows 123 and 124 go to settings 178 and 179, not 124
            ' and 125. The run from 124 resumes two rows later.
            My.Settings.AdxShortcut178 = ShortcutTranslator(LvShortcuts.Items(123).SubItems(2).Text, True)
            ' Both rows of this pair are offset by 55: row 123 gives 123 + 55 = 178 and row 124
            ' gives 124 + 55 = 179. No other line in this block writes 178 or 179.
            My.Settings.AdxShortcut179 = ShortcutTranslator(LvShortcuts.Items(124).SubItems(2).Text, True)
            ' Rows 125 to 131 go to settings 124 to 130, so here row r becomes setting r - 1. For
            ' example row 130 becomes AdxShortcut129.
            My.Settings.AdxShortcut124 = ShortcutTranslator(LvShortcuts.Items(125).SubItems(2).Text, True)
            ' Row 125 feeds AdxShortcut124, so setting 124 is written after 178 and 179 even
            ' though its number is lower. Each setting is assigned once, so that order does not
            ' change any stored value.
            My.Settings.AdxShortcut125 = ShortcutTranslator(LvShortcuts.Items(126).SubItems(2).Text, True)
            My.Settings.AdxShortcut126 = ShortcutTranslator(LvShortcuts.Items(127).SubItems(2).Text, True)
            My.Settings.AdxShortcut127 = ShortcutTranslator(LvShortcuts.Items(128).SubItems(2).Text, True)
            My.Settings.AdxShortcut128 = ShortcutTranslator(LvShortcuts.Items(129).SubItems(2).Text, True)
            My.Settings.AdxShortcut129 = ShortcutTranslator(LvShortcuts.Items(130).SubItems(2).Text, True)
            ' Row 131 feeds AdxShortcut130 and ends this r - 1 run. The next pair of rows jumps
            ' again.
            My.Settings.AdxShortcut130 = ShortcutTranslator(LvShortcuts.Items(131).SubItems(2).Text, True)
            ' Second break. Rows 132 and 133 go to settings 180 and 181.
            My.Settings.AdxShortcut180 = ShortcutTranslator(LvShortcuts.Items(132).SubItems(2).Text, True)
            ' This pair is offset by 48: row 132 gives 132 + 48 = 180 and row 133 gives 133 + 48 =
            ' 181. Together with 178 and 179 above, these settings are filled from rows in the
            ' middle of the list.
            My.Settings.AdxShortcut181 = ShortcutTranslator(LvShortcuts.Items(133).SubItems(2).Text, True)
            ' Rows 134 to 174 go to settings 131 to 171, so row r becomes setting r - 3. For
            ' example row 150 becomes AdxShortcut147.
            My.Settings.AdxShortcut131 = ShortcutTranslator(LvShortcuts.Items(134).SubItems(2).Text, True)
            ' Row 135 feeds AdxShortcut132. Each pair sent to 178 to 181 took two rows out of the
            ' sequential run. That lowered the offset by two each time, from +1 to -1 and then to
            ' -3.
            My.Settings.AdxShortcut132 = ShortcutTranslator(LvShortcuts.Items(135).SubItems(2).Text, True)
            My.Settings.AdxShortcut133 = ShortcutTranslator(LvShortcuts.Items(136).SubItems(2).Text, True)
            My.Settings.AdxShortcut134 = ShortcutTranslator(LvShortcuts.Items(137).SubItems(2).Text, True)
            My.Settings.AdxShortcut135 = ShortcutTranslator(LvShortcuts.Items(138).SubItems(2).Text, True)
            My.Settings.AdxShortcut136 = ShortcutTranslator(LvShortcuts.Items(139).SubItems(2).Text, True)
            My.Settings.AdxShortcut137 = ShortcutTranslator(LvShortcuts.Items(140).SubItems(2).Text, True)
            My.Settings.AdxShortcut138 = ShortcutTranslator(LvShortcuts.Items(141).SubItems(2).Text, True)
            My.Settings.AdxShortcut139 = ShortcutTranslator(LvShortcuts.Items(142).SubItems(2).Text, True)
            ' Row 143 feeds AdxShortcut140.
            My.Settings.AdxShortcut140 = ShortcutTranslator(LvShortcuts.Items(143).SubItems(2).Text, True)
            My.Settings.AdxShortcut141 = ShortcutTranslator(LvShortcuts.Items(144).SubItems(2).Text, True)
            My.Settings.AdxShortcut142 = ShortcutTranslator(LvShortcuts.Items(145).SubItems(2).Text, True)
            My.Settings.AdxShortcut143 = ShortcutTranslator(LvShortcuts.Items(146).SubItems(2).Text, True)
            My.Settings.AdxShortcut144 = ShortcutTranslator(LvShortcuts.Items(147).SubItems(2).Text, True)
            My.Settings.AdxShortcut145 = ShortcutTranslator(LvShortcuts.Items(148).SubItems(2).Text, True)
            My.Settings.AdxShortcut146 = ShortcutTranslator(LvShortcuts.Items(149).SubItems(2).Text, True)
            My.Settings.AdxShortcut147 = ShortcutTranslator(LvShortcuts.Items(150).SubItems(2).Text, True)
            My.Settings.AdxShortcut148 = ShortcutTranslator(LvShortcuts.Items(151).SubItems(2).Text, True)
            My.Settings.AdxShortcut149 = ShortcutTranslator(LvShortcuts.Items(152).SubItems(2).Text, True)
            ' Row 153 feeds AdxShortcut150.
            My.Settings.AdxShortcut150 = ShortcutTranslator(LvShortcuts.Items(153).SubItems(2).Text, True)
            My.Settings.AdxShortcut151 = ShortcutTranslator(LvShortcuts.Items(154).SubItems(2).Text, True)
            My.Settings.AdxShortcut152 = ShortcutTranslator(LvShortcuts.Items(155).SubItems(2).Text, True)
            My.Settings.AdxShortcut153 = ShortcutTranslator(LvShortcuts.Items(156).SubItems(2).Text, True)
            My.Settings.AdxShortcut154 = ShortcutTranslator(LvShortcuts.Items(157).SubItems(2).Text, True)
            My.Settings.AdxShortcut155 = ShortcutTranslator(LvShortcuts.Items(158).SubItems(2).Text, True)
            My.Settings.AdxShortcut156 = ShortcutTranslator(LvShortcuts.Items(159).SubItems(2).Text, True)
            My.Settings.AdxShortcut157 = ShortcutTranslator(LvShortcuts.Items(160).SubItems(2).Text, True)
            My.Settings.AdxShortcut158 = ShortcutTranslator(LvShortcuts.Items(161).SubItems(2).Text, True)
            My.Settings.AdxShortcut159 = ShortcutTranslator(LvShortcuts.Items(162).SubItems(2).Text, True)
            ' Row 163 feeds AdxShortcut160.
            My.Settings.AdxShortcut160 = ShortcutTranslator(LvShortcuts.Items(163).SubItems(2).Text, True)
            My.Settings.AdxShortcut161 = ShortcutTranslator(LvShortcuts.Items(164).SubItems(2).Text, True)
            My.Settings.AdxShortcut162 = ShortcutTranslator(LvShortcuts.Items(165).SubItems(2).Text, True)
            My.Settings.AdxShortcut163 = ShortcutTranslator(LvShortcuts.Items(166).SubItems(2).Text, True)
            My.Settings.AdxShortcut164 = ShortcutTranslator(LvShortcuts.Items(167).SubItems(2).Text, True)
            My.Settings.AdxShortcut165 = ShortcutTranslator(LvShortcuts.Items(168).SubItems(2).Text, True)
            My.Settings.AdxShortcut166 = ShortcutTranslator(LvShortcuts.Items(169).SubItems(2).Text, True)
            My.Settings.AdxShortcut167 = ShortcutTranslator(LvShortcuts.Items(170).SubItems(2).Text, True)
            My.Settings.AdxShortcut168 = ShortcutTranslator(LvShortcuts.Items(171).SubItems(2).Text, True)
            My.Settings.AdxShortcut169 = ShortcutTranslator(LvShortcuts.Items(172).SubItems(2).Text, True)
            My.Settings.AdxShortcut170 = ShortcutTranslator(LvShortcuts.Items(173).SubItems(2).Text, True)
            ' Row 174 feeds AdxShortcut171, ending the longest run of this block: 41 rows mapped
            ' to 41 settings with one fixed offset.
            My.Settings.AdxShortcut171 = ShortcutTranslator(LvShortcuts.Items(174).SubItems(2).Text, True)
            ' Third break. Row 175 goes to setting 182.
            My.Settings.AdxShortcut182 = ShortcutTranslator(LvShortcuts.Items(175).SubItems(2).Text, True)
            ' Rows 176 to 181 go to settings 172 to 177, so row r becomes setting r - 4. Across
            ' all 182 rows, every setting number from 1 to 182 is used exactly once.
            My.Settings.AdxShortcut172 = ShortcutTranslator(LvShortcuts.Items(176).SubItems(2).Text, True)
            ' Row 177 feeds AdxShortcut173. The offset is now -4, because the single row sent to
            ' 182 took one more row out of the sequence.
            My.Settings.AdxShortcut173 = ShortcutTranslator(LvShortcuts.Items(177).SubItems(2).Text, True)
            My.Settings.AdxShortcut174 = ShortcutTranslator(LvShortcuts.Items(178).SubItems(2).Text, True)
            My.Settings.AdxShortcut175 = ShortcutTranslator(LvShortcuts.Items(179).SubItems(2).Text, True)
            ' Row 180 feeds AdxShortcut176. The highest settings, 178 to 182, were all written
            ' earlier in this block, from rows 123, 124, 132, 133 and 175.
            My.Settings.AdxShortcut176 = ShortcutTranslator(LvShortcuts.Items(180).SubItems(2).Text, True)
            ' Row 181 is the highest index read. A list with fewer rows makes Items throw
            ' ArgumentOutOfRangeException partway through. The exception is caught below, and the
            ' assignments already made stay in memory because Save is never reached.
            My.Settings.AdxShortcut177 = ShortcutTranslator(LvShortcuts.Items(181).SubItems(2).Text, True)

            ' The on/off states use the same row-to-setting map as the key combinations above. A
            ' row's checkbox and its key text therefore land on the same setting number. Any
            ' change to one block's mapping has to be made to the other as well.
            My.Settings.AdxShortcutEnabled1 = LvShortcuts.Items(0).Checked
            ' This block starts only after all 182 key assignments have finished. An exception in
            ' the key block therefore leaves every AdxShortcutEnabled setting with its previous
            ' value. Checked is stored as it stands, with no translation step.
            My.Settings.AdxShortcutEnabled2 = LvShortcuts.Items(1).Checked
            My.Settings.AdxShortcutEnabled3 = LvShortcuts.Items(2).Checked
            My.Settings.AdxShortcutEnabled4 = LvShortcuts.Items(3).Checked
            My.Settings.AdxShortcutEnabled5 = LvShortcuts.Items(4).Checked
            My.Settings.AdxShortcutEnabled6 = LvShortcuts.Items(5).Checked
            ' Row 5 feeds AdxShortcutEnabled6. An unchecked row stores False here, while its key
            ' text was still stored above, so a disabled shortcut keeps its key combination in the
            ' settings.
            My.Settings.AdxShortcutEnabled7 = LvShortcuts.Items(6).Checked
            My.Settings.AdxShortcutEnabled8 = LvShortcuts.Items(7).Checked
            My.Settings.AdxShortcutEnabled9 = LvShortcuts.Items(8).Checked
            My.Settings.AdxShortcutEnabled10 = LvShortcuts.Items(9).Checked
            My.Settings.AdxShortcutEnabled11 = LvShortcuts.Items(10).Checked
            ' Every index read in this block was already read without error in the key block. A
            ' range failure here would need the list to lose rows between the two blocks.
            My.Settings.AdxShortcutEnabled12 = LvShortcuts.Items(11).Checked
            My.Settings.AdxShortcutEnabled13 = LvShortcuts.Items(12).Checked
            My.Settings.AdxShortcutEnabled14 = LvShortcuts.Items(13).Checked
            My.Settings.AdxShortcutEnabled15 = LvShortcuts.Items(14).Checked
            My.Settings.AdxShortcutEnabled16 = LvShortcuts.Items(15).Checked
            My.Settings.AdxShortcutEnabled17 = LvShortcuts.Items(16).Checked
            My.Settings.AdxShortcutEnabled18 = LvShortcuts.Items(17).Checked
            My.Settings.AdxShortcutEnabled19 = LvShortcuts.Items(18).Checked
            My.Settings.AdxShortcutEnabled20 = LvShortcuts.Items(19).Checked
            My.Settings.AdxShortcutEnabled21 = LvShortcuts.Items(20).Checked
            ' Row 20 feeds AdxShortcutEnabled21, the same number that row 20's key text reached as
            ' AdxShortcut21.
            My.Settings.AdxShortcutEnabled22 = LvShortcuts.Items(21).Checked
            My.Settings.AdxShortcutEnabled23 = LvShortcuts.Items(22).Checked
            My.Settings.AdxShortcutEnabled24 = LvShortcuts.Items(23).Checked
            My.Settings.AdxShortcutEnabled25 = LvShortcuts.Items(24).Checked
            My.Settings.AdxShortcutEnabled26 = LvShortcuts.Items(25).Checked
            My.Settings.AdxShortcutEnabled27 = LvShortcuts.Items(26).Checked
            My.Settings.AdxShortcutEnabled28 = LvShortcuts.Items(27).Checked
            My.Settings.AdxShortcutEnabled29 = LvShortcuts.Items(28).Checked
            My.Settings.AdxShortcutEnabled30 = LvShortcuts.Items(29).Checked
            My.Settings.AdxShortcutEnabled31 = LvShortcuts.Items(30).Checked
            ' Nothing here ties the checked state to the key text. Each value is stored from its
            ' own source, the checkbox here and the third column above.
            My.Settings.AdxShortcutEnabled32 = LvShortcuts.Items(31).Checked
            My.Settings.AdxShortcutEnabled33 = LvShortcuts.Items(32).Checked
            My.Settings.AdxShortcutEnabled34 = LvShortcuts.Items(33).Checked
            My.Settings.AdxShortcutEnabled35 = LvShortcuts.Items(34).Checked
            My.Settings.AdxShortcutEnabled36 = LvShortcuts.Items(35).Checked
            My.Settings.AdxShortcutEnabled37 = LvShortcuts.Items(36).Checked
            My.Settings.AdxShortcutEnabled38 = LvShortcuts.Items(37).Checked
            My.Settings.AdxShortcutEnabled39 = LvShortcuts.Items(38).Checked
            My.Settings.AdxShortcutEnabled40 = LvShortcuts.Items(39).Checked
            My.Settings.AdxShortcutEnabled41 = LvShortcuts.Items(40).Checked
            ' Row 40 feeds AdxShortcutEnabled41.
            My.Settings.AdxShortcutEnabled42 = LvShortcuts.Items(41).Checked
            My.Settings.AdxShortcutEnabled43 = LvShortcuts.Items(42).Checked
            My.Settings.AdxShortcutEnabled44 = LvShortcuts.Items(43).Checked
            My.Settings.AdxShortcutEnabled45 = LvShortcuts.Items(44).Checked
            My.Settings.AdxShortcutEnabled46 = LvShortcuts.Items(45).Checked
            My.Settings.AdxShortcutEnabled47 = LvShortcuts.Items(46).Checked
            My.Settings.AdxShortcutEnabled48 = LvShortcuts.Items(47).Checked
            My.Settings.AdxShortcutEnabled49 = LvShortcuts.Items(48).Checked
            My.Settings.AdxShortcutEnabled50 = LvShortcuts.Items(49).Checked
            My.Settings.AdxShortcutEnabled51 = LvShortcuts.Items(50).Checked
            ' Row 50 feeds AdxShortcutEnabled51. This block calls no method per row, so it cannot
            ' fail because of anything inside ShortcutTranslator.
            My.Settings.AdxShortcutEnabled52 = LvShortcuts.Items(51).Checked
            My.Settings.AdxShortcutEnabled53 = LvShortcuts.Items(52).Checked
            My.Settings.AdxShortcutEnabled54 = LvShortcuts.Items(53).Checked
            My.Settings.AdxShortcutEnabled55 = LvShortcuts.Items(54).Checked
            My.Settings.AdxShortcutEnabled56 = LvShortcuts.Items(55).Checked
            My.Settings.AdxShortcutEnabled57 = LvShortcuts.Items(56).Checked
            My.Settings.AdxShortcutEnabled58 = LvShortcuts.Items(57).Checked
            My.Settings.AdxShortcutEnabled59 = LvShortcuts.Items(58).Checked
            My.Settings.AdxShortcutEnabled60 = LvShortcuts.Items(59).Checked
            My.Settings.AdxShortcutEnabled61 = LvShortcuts.Items(60).Checked
            My.Settings.AdxShortcutEnabled62 = LvShortcuts.Items(61).Checked
            My.Settings.AdxShortcutEnabled63 = LvShortcuts.Items(62).Checked
            My.Settings.AdxShortcutEnabled64 = LvShortcuts.Items(63).Checked
            My.Settings.AdxShortcutEnabled65 = LvShortcuts.Items(64).Checked
            My.Settings.AdxShortcutEnabled66 = LvShortcuts.Items(65).Checked
            My.Settings.AdxShortcutEnabled67 = LvShortcuts.Items(66).Checked
            My.Settings.AdxShortcutEnabled68 = LvShortcuts.Items(67).Checked
            My.Settings.AdxShortcutEnabled69 = LvShortcuts.Items(68).Checked
            My.Settings.AdxShortcutEnabled70 = LvShortcuts.Items(69).Checked
            My.Settings.AdxShortcutEnabled71 = LvShortcuts.Items(70).Checked
            ' Row 70 feeds AdxShortcutEnabled71.
            My.Settings.AdxShortcutEnabled72 = LvShortcuts.Items(71).Checked
            My.Settings.AdxShortcutEnabled73 = LvShortcuts.Items(72).Checked
            My.Settings.AdxShortcutEnabled74 = LvShortcuts.Items(73).Checked
            My.Settings.AdxShortcutEnabled75 = LvShortcuts.Items(74).Checked
            My.Settings.AdxShortcutEnabled76 = LvShortcuts.Items(75).Checked
            My.Settings.AdxShortcutEnabled77 = LvShortcuts.Items(76).Checked
            My.Settings.AdxShortcutEnabled78 = LvShortcuts.Items(77).Checked
            My.Settings.AdxShortcutEnabled79 = LvShortcuts.Items(78).Checked
            My.Settings.AdxShortcutEnabled80 = LvShortcuts.Items(79).Checked
            My.Settings.AdxShortcutEnabled81 = LvShortcuts.Items(80).Checked
            My.Settings.AdxShortcutEnabled82 = LvShortcuts.Items(81).Checked
            My.Settings.AdxShortcutEnabled83 = LvShortcuts.Items(82).Checked
            My.Settings.AdxShortcutEnabled84 = LvShortcuts.Items(83).Checked
            My.Settings.AdxShortcutEnabled85 = LvShortcuts.Items(84).Checked
            My.Settings.AdxShortcutEnabled86 = LvShortcuts.Items(85).Checked
            My.Settings.AdxShortcutEnabled87 = LvShortcuts.Items(86).Checked
            My.Settings.AdxShortcutEnabled88 = LvShortcuts.Items(87).Checked
            My.Settings.AdxShortcutEnabled89 = LvShortcuts.Items(88).Checked
            My.Settings.AdxShortcutEnabled90 = LvShortcuts.Items(89).Checked
            My.Settings.AdxShortcutEnabled91 = LvShortcuts.Items(90).Checked
            ' Row 90 feeds AdxShortcutEnabled91.
            My.Settings.AdxShortcutEnabled92 = LvShortcuts.Items(91).Checked
            My.Settings.AdxShortcutEnabled93 = LvShortcuts.Items(92).Checked
            My.Settings.AdxShortcutEnabled94 = LvShortcuts.Items(93).Checked
            My.Settings.AdxShortcutEnabled95 = LvShortcuts.Items(94).Checked
            My.Settings.AdxShortcutEnabled96 = LvShortcuts.Items(95).Checked
            My.Settings.AdxShortcutEnabled97 = LvShortcuts.Items(96).Checked
            My.Settings.AdxShortcutEnabled98 = LvShortcuts.Items(97).Checked
            My.Settings.AdxShortcutEnabled99 = LvShortcuts.Items(98).Checked
            My.Settings.AdxShortcutEnabled100 = LvShortcuts.Items(99).Checked
            My.Settings.AdxShortcutEnabled101 = LvShortcuts.Items(100).Checked
            My.Settings.AdxShortcutEnabled102 = LvShortcuts.Items(101).Checked
            My.Settings.AdxShortcutEnabled103 = LvShortcuts.Items(102).Checked
            My.Settings.AdxShortcutEnabled104 = LvShortcuts.Items(103).Checked
            My.Settings.AdxShortcutEnabled105 = LvShortcuts.Items(104).Checked
            My.Settings.AdxShortcutEnabled106 = LvShortcuts.Items(105).Checked
            My.Settings.AdxShortcutEnabled107 = LvShortcuts.Items(106).Checked
            My.Settings.AdxShortcutEnabled108 = LvShortcuts.Items(107).Checked
            My.Settings.AdxShortcutEnabled109 = LvShortcuts.Items(108).Checked
            My.Settings.AdxShortcutEnabled110 = LvShortcuts.Items(109).Checked
            My.Settings.AdxShortcutEnabled111 = LvShortcuts.Items(110).Checked
            ' Row 110 feeds AdxShortcutEnabled111.
            My.Settings.AdxShortcutEnabled112 = LvShortcuts.Items(111).Checked
            My.Settings.AdxShortcutEnabled113 = LvShortcuts.Items(112).Checked
            My.Settings.AdxShortcutEnabled114 = LvShortcuts.Items(113).Checked
            My.Settings.AdxShortcutEnabled115 = LvShortcuts.Items(114).Checked
            My.Settings.AdxShortcutEnabled116 = LvShortcuts.Items(115).Checked
            My.Settings.AdxShortcutEnabled117 = LvShortcuts.Items(116).Checked
            My.Settings.AdxShortcutEnabled118 = LvShortcuts.Items(117).Checked
            My.Settings.AdxShortcutEnabled119 = LvShortcuts.Items(118).Checked
            My.Settings.AdxShortcutEnabled120 = LvShortcuts.Items(119).Checked
            My.Settings.AdxShortcutEnabled121 = LvShortcuts.Items(120).Checked
            My.Settings.AdxShortcutEnabled122 = LvShortcuts.Items(121).Checked
            ' Row 122 feeds AdxShortcutEnabled123, the last setting reached by r + 1 in this
            ' block, matching AdxShortcut123 above.
            My.Settings.AdxShortcutEnabled123 = LvShortcuts.Items(122).Checked
            ' Same break as for the key combinations: rows 123 and 124 go to AdxShortcutEnabled178
            ' and 179.
            My.Settings.AdxShortcutEnabled178 = LvShortcuts.Items(123).Checked
            ' Row 124 feeds AdxShortcutEnabled179, with the same offset of 55 as the key pair.
            My.Settings.AdxShortcutEnabled179 = LvShortcuts.Items(124).Checked
            ' Rows 125 to 131 go to AdxShortcutEnabled124 to 130 (row r becomes r - 1), matching
            ' the key combination block.
            My.Settings.AdxShortcutEnabled124 = LvShortcuts.Items(125).Checked
            ' Row 125 feeds AdxShortcutEnabled124.
            My.Settings.AdxShortcutEnabled125 = LvShortcuts.Items(126).Checked
            My.Settings.AdxShortcutEnabled126 = LvShortcuts.Items(127).Checked
            My.Settings.AdxShortcutEnabled127 = LvShortcuts.Items(128).Checked
            My.Settings.AdxShortcutEnabled128 = LvShortcuts.Items(129).Checked
            My.Settings.AdxShortcutEnabled129 = LvShortcuts.Items(130).Checked
            ' Row 131 feeds AdxShortcutEnabled130 and ends this run.
            My.Settings.AdxShortcutEnabled130 = LvShortcuts.Items(131).Checked
            ' Rows 132 and 133 go to AdxShortcutEnabled180 and 181.
            My.Settings.AdxShortcutEnabled180 = LvShortcuts.Items(132).Checked
            ' Row 133 feeds AdxShortcutEnabled181 with offset 48, matching AdxShortcut181.
            My.Settings.AdxShortcutEnabled181 = LvShortcuts.Items(133).Checked
            ' Rows 134 to 174 go to AdxShortcutEnabled131 to 171 (row r becomes r - 3).
            My.Settings.AdxShortcutEnabled131 = LvShortcuts.Items(134).Checked
            ' Row 134 feeds AdxShortcutEnabled131, which begins the 41-row run.
            My.Settings.AdxShortcutEnabled132 = LvShortcuts.Items(135).Checked
            My.Settings.AdxShortcutEnabled133 = LvShortcuts.Items(136).Checked
            My.Settings.AdxShortcutEnabled134 = LvShortcuts.Items(137).Checked
            My.Settings.AdxShortcutEnabled135 = LvShortcuts.Items(138).Checked
            My.Settings.AdxShortcutEnabled136 = LvShortcuts.Items(139).Checked
            My.Settings.AdxShortcutEnabled137 = LvShortcuts.Items(140).Checked
            My.Settings.AdxShortcutEnabled138 = LvShortcuts.Items(141).Checked
            My.Settings.AdxShortcutEnabled139 = LvShortcuts.Items(142).Checked
            My.Settings.AdxShortcutEnabled140 = LvShortcuts.Items(143).Checked
            My.Settings.AdxShortcutEnabled141 = LvShortcuts.Items(144).Checked
            ' Row 145 feeds AdxShortcutEnabled142.
            My.Settings.AdxShortcutEnabled142 = LvShortcuts.Items(145).Checked
            My.Settings.AdxShortcutEnabled143 = LvShortcuts.Items(146).Checked
            My.Settings.AdxShortcutEnabled144 = LvShortcuts.Items(147).Checked
            My.Settings.AdxShortcutEnabled145 = LvShortcuts.Items(148).Checked
            My.Settings.AdxShortcutEnabled146 = LvShortcuts.Items(149).Checked
            My.Settings.AdxShortcutEnabled147 = LvShortcuts.Items(150).Checked
            My.Settings.AdxShortcutEnabled148 = LvShortcuts.Items(151).Checked
            My.Settings.AdxShortcutEnabled149 = LvShortcuts.Items(152).Checked
            My.Settings.AdxShortcutEnabled150 = LvShortcuts.Items(153).Checked
            My.Settings.AdxShortcutEnabled151 = LvShortcuts.Items(154).Checked
            ' Row 155 feeds AdxShortcutEnabled152.
            My.Settings.AdxShortcutEnabled152 = LvShortcuts.Items(155).Checked
            My.Settings.AdxShortcutEnabled153 = LvShortcuts.Items(156).Checked
            My.Settings.AdxShortcutEnabled154 = LvShortcuts.Items(157).Checked
            My.Settings.AdxShortcutEnabled155 = LvShortcuts.Items(158).Checked
            My.Settings.AdxShortcutEnabled156 = LvShortcuts.Items(159).Checked
            My.Settings.AdxShortcutEnabled157 = LvShortcuts.Items(160).Checked
            My.Settings.AdxShortcutEnabled158 = LvShortcuts.Items(161).Checked
            My.Settings.AdxShortcutEnabled159 = LvShortcuts.Items(162).Checked
            My.Settings.AdxShortcutEnabled160 = LvShortcuts.Items(163).Checked
            My.Settings.AdxShortcutEnabled161 = LvShortcuts.Items(164).Checked
            ' Row 165 feeds AdxShortcutEnabled162.
            My.Settings.AdxShortcutEnabled162 = LvShortcuts.Items(165).Checked
            My.Settings.AdxShortcutEnabled163 = LvShortcuts.Items(166).Checked
            My.Settings.AdxShortcutEnabled164 = LvShortcuts.Items(167).Checked
            My.Settings.AdxShortcutEnabled165 = LvShortcuts.Items(168).Checked
            My.Settings.AdxShortcutEnabled166 = LvShortcuts.Items(169).Checked
            My.Settings.AdxShortcutEnabled167 = LvShortcuts.Items(170).Checked
            My.Settings.AdxShortcutEnabled168 = LvShortcuts.Items(171).Checked
            My.Settings.AdxShortcutEnabled169 = LvShortcuts.Items(172).Checked
            My.Settings.AdxShortcutEnabled170 = LvShortcuts.Items(173).Checked
            ' Row 174 feeds AdxShortcutEnabled171 and ends the run.
            My.Settings.AdxShortcutEnabled171 = LvShortcuts.Items(174).Checked
            ' Row 175 goes to AdxShortcutEnabled182.
            My.Settings.AdxShortcutEnabled182 = LvShortcuts.Items(175).Checked
            ' Rows 176 to 181 go to AdxShortcutEnabled172 to 177 (row r becomes r - 4).
            My.Settings.AdxShortcutEnabled172 = LvShortcuts.Items(176).Checked
            ' Row 177 feeds AdxShortcutEnabled173.
            My.Settings.AdxShortcutEnabled173 = LvShortcuts.Items(177).Checked
            My.Settings.AdxShortcutEnabled174 = LvShortcuts.Items(178).Checked
            My.Settings.AdxShortcutEnabled175 = LvShortcuts.Items(179).Checked
            ' Row 180 feeds AdxShortcutEnabled176. If a line here and its partner in the key block
            ' ever name different settings for one row, that row's checkbox and key text are
            ' stored under different numbers.
            My.Settings.AdxShortcutEnabled176 = LvShortcuts.Items(180).Checked
            ' After this line, all 182 key combinations and all 182 on/off states have been
            ' assigned in memory. They are persisted only by the Save call below.
            My.Settings.AdxShortcutEnabled177 = LvShortcuts.Items(181).Checked

            ' Save runs only after every row has been read without an exception. A failure in the
            ' row reads therefore never persists a half-updated set of shortcuts.
            My.Settings.Save()
            ' The shortcuts are applied only after Save returns without throwing. If Save fails,
            ' ShortcutsAssignment is skipped and the exception is logged.
            ShortcutsAssignment()
        Catch exception As Exception
            ' The failure is written only to the log. No message is shown here, and the list keeps
            ' the user's edits.
            Log.Error(exception, "Error while saving settings")
        End Try
    End Sub

End Class
