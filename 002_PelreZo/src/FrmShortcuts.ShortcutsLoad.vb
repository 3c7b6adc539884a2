Imports ObroVik.XL
Imports ObroVik.MSO
Imports NLog

Partial Public Class FrmShortcuts
    Inherits Form


#Region "Private functions"
    ''' <summary>
    ''' Rebuilds LvShortcuts from the user settings. For each shortcut number from 1 to 182 it reads
    ''' the stored key assignment, the enabled flag, the localized name and the category, and builds
    ''' one row. It then adds the rows in a fixed display order and calls ShortcutsAssignment. A
    ''' single number N ties together My.Settings.AdxShortcutN, My.Settings.AdxShortcutEnabledN,
    ''' VELBENO_Language.ShortcutNameN, VELBENO_Language.ShortcutCategoryN and LvShortcutN. Adding
    ''' a shortcut means extending every block below with the same number and placing its Add line.
    ''' </summary>
    Private Sub ShortcutsLoad()
        ' Everything, including the final ShortcutsAssignment call, sits inside one Try. A failure
        ' on any single shortcut stops the whole load.
        Try
            ' Clearing first stops a repeated call from appending another 182 rows. Because it
            ' runs before anything else, a failure later in the method leaves the list empty or
            ' only partly filled.
            LvShortcuts.Items.Clear()

            ' Each stored assignment goes through ShortcutTranslator with the same False argument.
            ' Within this method the result is used only as the text of the third column. All 182
            ' translations run before any row is built, so one that throws aborts the load before
            ' anything is shown.
            Dim Shortcut1 As String = ShortcutTranslator(My.Settings.AdxShortcut1, False)
            ' Shortcut2 is the second call in a run that goes strictly by setting number, from 1
            ' up to 182. Its result is read again only when LvShortcut2 gets its third column much
            ' further down, and that row ends up at zero-based index 1.
            Dim Shortcut2 As String = ShortcutTranslator(My.Settings.AdxShortcut2, False)
            ' Only the translated text goes into the row. The raw AdxShortcut3 value is not stored
            ' on the item, so code that needs the stored assignment has to read My.Settings again
            ' rather than the ListView.
            Dim Shortcut3 As String = ShortcutTranslator(My.Settings.AdxShortcut3, False)
            Dim Shortcut4 As String = ShortcutTranslator(My.Settings.AdxShortcut4, False)
            Dim Shortcut5 As String = ShortcutTranslator(My.Settings.AdxShortcut5, False)
            Dim Shortcut6 As String = ShortcutTranslator(My.Settings.AdxShortcut6, False)
            Dim Shortcut7 As String = ShortcutTranslator(My.Settings.AdxShortcut7, False)
            Dim Shortcut8 As String = ShortcutTranslator(My.Settings.AdxShortcut8, False)
            Dim Shortcut9 As String = ShortcutTranslator(My.Settings.AdxShortcut9, False)
            ' Each ShortcutN local goes into exactly one SubItems.Add call, on the item with the
            ' same number. Shortcut10 therefore becomes SubItems(2) of LvShortcut10, which is
            ' added tenth and sits at zero-based index 9.
            Dim Shortcut10 As String = ShortcutTranslator(My.Settings.AdxShortcut10, False)
            Dim Shortcut11 As String = ShortcutTranslator(My.Settings.AdxShortcut11, False)
            Dim Shortcut12 As String = ShortcutTranslator(My.Settings.AdxShortcut12, False)
            Dim Shortcut13 As String = ShortcutTranslator(My.Settings.AdxShortcut13, False)
            Dim Shortcut14 As String = ShortcutTranslator(My.Settings.AdxShortcut14, False)
            Dim Shortcut15 As String = ShortcutTranslator(My.Settings.AdxShortcut15, False)
            Dim Shortcut16 As String = ShortcutTranslator(My.Settings.AdxShortcut16, False)
            Dim Shortcut17 As String = ShortcutTranslator(My.Settings.AdxShortcut17, False)
            Dim Shortcut18 As String = ShortcutTranslator(My.Settings.AdxShortcut18, False)
            Dim Shortcut19 As String = ShortcutTranslator(My.Settings.AdxShortcut19, False)
            ' Translation order and display order agree for numbers 1 to 123. The text from
            ' Shortcut20 shows in row index 19, so in this range the row index is the number minus
            ' one.
            Dim Shortcut20 As String = ShortcutTranslator(My.Settings.AdxShortcut20, False)
            Dim Shortcut21 As String = ShortcutTranslator(My.Settings.AdxShortcut21, False)
            Dim Shortcut22 As String = ShortcutTranslator(My.Settings.AdxShortcut22, False)
            Dim Shortcut23 As String = ShortcutTranslator(My.Settings.AdxShortcut23, False)
            Dim Shortcut24 As String = ShortcutTranslator(My.Settings.AdxShortcut24, False)
            Dim Shortcut25 As String = ShortcutTranslator(My.Settings.AdxShortcut25, False)
            Dim Shortcut26 As String = ShortcutTranslator(My.Settings.AdxShortcut26, False)
            Dim Shortcut27 As String = ShortcutTranslator(My.Settings.AdxShortcut27, False)
            Dim Shortcut28 As String = ShortcutTranslator(My.Settings.AdxShortcut28, False)
            Dim Shortcut29 As String = ShortcutTranslator(My.Settings.AdxShortcut29, False)
            Dim Shortcut30 As String = ShortcutTranslator(My.Settings.AdxShortcut30, False)
            Dim Shortcut31 As String = ShortcutTranslator(My.Settings.AdxShortcut31, False)
            Dim Shortcut32 As String = ShortcutTranslator(My.Settings.AdxShortcut32, False)
            Dim Shortcut33 As String = ShortcutTranslator(My.Settings.AdxShortcut33, False)
            Dim Shortcut34 As String = ShortcutTranslator(My.Settings.AdxShortcut34, False)
            Dim Shortcut35 As String = ShortcutTranslator(My.Settings.AdxShortcut35, False)
            Dim Shortcut36 As String = ShortcutTranslator(My.Settings.AdxShortcut36, False)
            Dim Shortcut37 As String = ShortcutTranslator(My.Settings.AdxShortcut37, False)
            Dim Shortcut38 As String = ShortcutTranslator(My.Settings.AdxShortcut38, False)
            Dim Shortcut39 As String = ShortcutTranslator(My.Settings.AdxShortcut39, False)
            Dim Shortcut40 As String = ShortcutTranslator(My.Settings.AdxShortcut40, False)
            Dim Shortcut41 As String = ShortcutTranslator(My.Settings.AdxShortcut41, False)
            Dim Shortcut42 As String = ShortcutTranslator(My.Settings.AdxShortcut42, False)
            Dim Shortcut43 As String = ShortcutTranslator(My.Settings.AdxShortcut43, False)
            Dim Shortcut44 As String = ShortcutTranslator(My.Settings.AdxShortcut44, False)
            Dim Shortcut45 As String = ShortcutTranslator(My.Settings.AdxShortcut45, False)
            Dim Shortcut46 As String = ShortcutTranslator(My.Settings.AdxShortcut46, False)
            Dim Shortcut47 As String = ShortcutTranslator(My.Settings.AdxShortcut47, False)
            Dim Shortcut48 As String = ShortcutTranslator(My.Settings.AdxShortcut48, False)
            Dim Shortcut49 As String = ShortcutTranslator(My.Settings.AdxShortcut49, False)
            ' Every translation runs right away; none waits until its row becomes visible. If
            ' ShortcutTranslator throws on the stored value for number 50, calls 51 to 182 never
            ' run and the list stays cleared.
            Dim Shortcut50 As String = ShortcutTranslator(My.Settings.AdxShortcut50, False)
            Dim Shortcut51 As String = ShortcutTranslator(My.Settings.AdxShortcut51, False)
            Dim Shortcut52 As String = ShortcutTranslator(My.Settings.AdxShortcut52, False)
            Dim Shortcut53 As String = ShortcutTranslator(My.Settings.AdxShortcut53, False)
            Dim Shortcut54 As String = ShortcutTranslator(My.Settings.AdxShortcut54, False)
            Dim Shortcut55 As String = ShortcutTranslator(My.Settings.AdxShortcut55, False)
            Dim Shortcut56 As String = ShortcutTranslator(My.Settings.AdxShortcut56, False)
            Dim Shortcut57 As String = ShortcutTranslator(My.Settings.AdxShortcut57, False)
            Dim Shortcut58 As String = ShortcutTranslator(My.Settings.AdxShortcut58, False)
            Dim Shortcut59 As String = ShortcutTranslator(My.Settings.AdxShortcut59, False)
            Dim Shortcut60 As String = ShortcutTranslator(My.Settings.AdxShortcut60, False)
            Dim Shortcut61 As String = ShortcutTranslator(My.Settings.AdxShortcut61, False)
            Dim Shortcut62 As String = ShortcutTranslator(My.Settings.AdxShortcut62, False)
            Dim Shortcut63 As String = ShortcutTranslator(My.Settings.AdxShortcut63, False)
            Dim Shortcut64 As String = ShortcutTranslator(My.Settings.AdxShortcut64, False)
            Dim Shortcut65 As String = ShortcutTranslator(My.Settings.AdxShortcut65, False)
            Dim Shortcut66 As String = ShortcutTranslator(My.Settings.AdxShortcut66, False)
            Dim Shortcut67 As String = ShortcutTranslator(My.Settings.AdxShortcut67, False)
            Dim Shortcut68 As String = ShortcutTranslator(My.Settings.AdxShortcut68, False)
            Dim Shortcut69 As String = ShortcutTranslator(My.Settings.AdxShortcut69, False)
            Dim Shortcut70 As String = ShortcutTranslator(My.Settings.AdxShortcut70, False)
            Dim Shortcut71 As String = ShortcutTranslator(My.Settings.AdxShortcut71, False)
            Dim Shortcut72 As String = ShortcutTranslator(My.Settings.AdxShortcut72, False)
            Dim Shortcut73 As String = ShortcutTranslator(My.Settings.AdxShortcut73, False)
            Dim Shortcut74 As String = ShortcutTranslator(My.Settings.AdxShortcut74, False)
            Dim Shortcut75 As String = ShortcutTranslator(My.Settings.AdxShortcut75, False)
            Dim Shortcut76 As String = ShortcutTranslator(My.Settings.AdxShortcut76, False)
            Dim Shortcut77 As String = ShortcutTranslator(My.Settings.AdxShortcut77, False)
            Dim Shortcut78 As String = ShortcutTranslator(My.Settings.AdxShortcut78, False)
            Dim Shortcut79 As String = ShortcutTranslator(My.Settings.AdxShortcut79, False)
            Dim Shortcut80 As String = ShortcutTranslator(My.Settings.AdxShortcut80, False)
            Dim Shortcut81 As String = ShortcutTranslator(My.Settings.AdxShortcut81, False)
            Dim Shortcut82 As String = ShortcutTranslator(My.Settings.AdxShortcut82, False)
            Dim Shortcut83 As String = ShortcutTranslator(My.Settings.AdxShortcut83, False)
            Dim Shortcut84 As String = ShortcutTranslator(My.Settings.AdxShortcut84, False)
            Dim Shortcut85 As String = ShortcutTranslator(My.Settings.AdxShortcut85, False)
            Dim Shortcut86 As String = ShortcutTranslator(My.Settings.AdxShortcut86, False)
            Dim Shortcut87 As String = ShortcutTranslator(My.Settings.AdxShortcut87, False)
            Dim Shortcut88 As String = ShortcutTranslator(My.Settings.AdxShortcut88, False)
            Dim Shortcut89 As String = ShortcutTranslator(My.Settings.AdxShortcut89, False)
            Dim Shortcut90 As String = ShortcutTranslator(My.Settings.AdxShortcut90, False)
            Dim Shortcut91 As String = ShortcutTranslator(My.Settings.AdxShortcut91, False)
            Dim Shortcut92 As String = ShortcutTranslator(My.Settings.AdxShortcut92, False)
            Dim Shortcut93 As String = ShortcutTranslator(My.Settings.AdxShortcut93, False)
            Dim Shortcut94 As String = ShortcutTranslator(My.Settings.AdxShortcut94, False)
            Dim Shortcut95 As String = ShortcutTranslator(My.Settings.AdxShortcut95, False)
            Dim Shortcut96 As String = ShortcutTranslator(My.Settings.AdxShortcut96, False)
            Dim Shortcut97 As String = ShortcutTranslator(My.Settings.AdxShortcut97, False)
            Dim Shortcut98 As String = ShortcutTranslator(My.Settings.AdxShortcut98, False)
            Dim Shortcut99 As String = ShortcutTranslator(My.Settings.AdxShortcut99, False)
            ' Shortcut100 still follows the simple rule, and its text appears at zero-based index
            ' 99. The rule breaks only from number 124 on, because of the reordered Add block at
            ' the end of the method.
            Dim Shortcut100 As String = ShortcutTranslator(My.Settings.AdxShortcut100, False)
            Dim Shortcut101 As String = ShortcutTranslator(My.Settings.AdxShortcut101, False)
            Dim Shortcut102 As String = ShortcutTranslator(My.Settings.AdxShortcut102, False)
            Dim Shortcut103 As String = ShortcutTranslator(My.Settings.AdxShortcut103, False)
            Dim Shortcut104 As String = ShortcutTranslator(My.Settings.AdxShortcut104, False)
            Dim Shortcut105 As String = ShortcutTranslator(My.Settings.AdxShortcut105, False)
            Dim Shortcut106 As String = ShortcutTranslator(My.Settings.AdxShortcut106, False)
            Dim Shortcut107 As String = ShortcutTranslator(My.Settings.AdxShortcut107, False)
            Dim Shortcut108 As String = ShortcutTranslator(My.Settings.AdxShortcut108, False)
            Dim Shortcut109 As String = ShortcutTranslator(My.Settings.AdxShortcut109, False)
            Dim Shortcut110 As String = ShortcutTranslator(My.Settings.AdxShortcut110, False)
            Dim Shortcut111 As String = ShortcutTranslator(My.Settings.AdxShortcut111, False)
            Dim Shortcut112 As String = ShortcutTranslator(My.Settings.AdxShortcut112, False)
            Dim Shortcut113 As String = ShortcutTranslator(My.Settings.AdxShortcut113, False)
            Dim Shortcut114 As String = ShortcutTranslator(My.Settings.AdxShortcut114, False)
            Dim Shortcut115 As String = ShortcutTranslator(My.Settings.AdxShortcut115, False)
            Dim Shortcut116 As String = ShortcutTranslator(My.Settings.AdxShortcut116, False)
            Dim Shortcut117 As String = ShortcutTranslator(My.Settings.AdxShortcut117, False)
            Dim Shortcut118 As String = ShortcutTranslator(My.Settings.AdxShortcut118, False)
            Dim Shortcut119 As String = ShortcutTranslator(My.Settings.AdxShortcut119, False)
            Dim Shortcut120 As String = ShortcutTranslator(My.Settings.AdxShortcut120, False)
            Dim Shortcut121 As String = ShortcutTranslator(My.Settings.AdxShortcut121, False)
            Dim Shortcut122 As String = ShortcutTranslator(My.Settings.AdxShortcut122, False)
            ' Shortcut123 is the last number whose row index is its number minus one. Its text
            ' ends up at zero-based index 122, directly before the rows for numbers 178 and 179.
            Dim Shortcut123 As String = ShortcutTranslator(My.Settings.AdxShortcut123, False)
            ' From Shortcut124 on, the number and the row no longer line up. This text lands at
            ' zero-based index 125, not 123, because 123 lower numbers plus items 178 and 179 are
            ' added ahead of it, which makes 125 rows before it.
            Dim Shortcut124 As String = ShortcutTranslator(My.Settings.AdxShortcut124, False)
            Dim Shortcut125 As String = ShortcutTranslator(My.Settings.AdxShortcut125, False)
            Dim Shortcut126 As String = ShortcutTranslator(My.Settings.AdxShortcut126, False)
            Dim Shortcut127 As String = ShortcutTranslator(My.Settings.AdxShortcut127, False)
            Dim Shortcut128 As String = ShortcutTranslator(My.Settings.AdxShortcut128, False)
            Dim Shortcut129 As String = ShortcutTranslator(My.Settings.AdxShortcut129, False)
            Dim Shortcut130 As String = ShortcutTranslator(My.Settings.AdxShortcut130, False)
            ' Shortcut131 is translated here in numeric order, but its row lands at zero-based
            ' index 134. That is the 130 lower numbers plus the four rows of items 178 to 181, all
            ' added before it.
            Dim Shortcut131 As String = ShortcutTranslator(My.Settings.AdxShortcut131, False)
            Dim Shortcut132 As String = ShortcutTranslator(My.Settings.AdxShortcut132, False)
            Dim Shortcut133 As String = ShortcutTranslator(My.Settings.AdxShortcut133, False)
            Dim Shortcut134 As String = ShortcutTranslator(My.Settings.AdxShortcut134, False)
            Dim Shortcut135 As String = ShortcutTranslator(My.Settings.AdxShortcut135, False)
            Dim Shortcut136 As String = ShortcutTranslator(My.Settings.AdxShortcut136, False)
            Dim Shortcut137 As String = ShortcutTranslator(My.Settings.AdxShortcut137, False)
            Dim Shortcut138 As String = ShortcutTranslator(My.Settings.AdxShortcut138, False)
            Dim Shortcut139 As String = ShortcutTranslator(My.Settings.AdxShortcut139, False)
            Dim Shortcut140 As String = ShortcutTranslator(My.Settings.AdxShortcut140, False)
            Dim Shortcut141 As String = ShortcutTranslator(My.Settings.AdxShortcut141, False)
            Dim Shortcut142 As String = ShortcutTranslator(My.Settings.AdxShortcut142, False)
            Dim Shortcut143 As String = ShortcutTranslator(My.Settings.AdxShortcut143, False)
            Dim Shortcut144 As String = ShortcutTranslator(My.Settings.AdxShortcut144, False)
            Dim Shortcut145 As String = ShortcutTranslator(My.Settings.AdxShortcut145, False)
            Dim Shortcut146 As String = ShortcutTranslator(My.Settings.AdxShortcut146, False)
            Dim Shortcut147 As String = ShortcutTranslator(My.Settings.AdxShortcut147, False)
            Dim Shortcut148 As String = ShortcutTranslator(My.Settings.AdxShortcut148, False)
            Dim Shortcut149 As String = ShortcutTranslator(My.Settings.AdxShortcut149, False)
            ' Shortcut150 has 149 lower numbers and items 178 to 181 ahead of it in the display,
            ' 153 rows in all, so its text shows at zero-based index 153.
            Dim Shortcut150 As String = ShortcutTranslator(My.Settings.AdxShortcut150, False)
            Dim Shortcut151 As String = ShortcutTranslator(My.Settings.AdxShortcut151, False)
            Dim Shortcut152 As String = ShortcutTranslator(My.Settings.AdxShortcut152, False)
            Dim Shortcut153 As String = ShortcutTranslator(My.Settings.AdxShortcut153, False)
            Dim Shortcut154 As String = ShortcutTranslator(My.Settings.AdxShortcut154, False)
            Dim Shortcut155 As String = ShortcutTranslator(My.Settings.AdxShortcut155, False)
            Dim Shortcut156 As String = ShortcutTranslator(My.Settings.AdxShortcut156, False)
            Dim Shortcut157 As String = ShortcutTranslator(My.Settings.AdxShortcut157, False)
            Dim Shortcut158 As String = ShortcutTranslator(My.Settings.AdxShortcut158, False)
            Dim Shortcut159 As String = ShortcutTranslator(My.Settings.AdxShortcut159, False)
            Dim Shortcut160 As String = ShortcutTranslator(My.Settings.AdxShortcut160, False)
            Dim Shortcut161 As String = ShortcutTranslator(My.Settings.AdxShortcut161, False)
            Dim Shortcut162 As String = ShortcutTranslator(My.Settings.AdxShortcut162, False)
            Dim Shortcut163 As String = ShortcutTranslator(My.Settings.AdxShortcut163, False)
            Dim Shortcut164 As String = ShortcutTranslator(My.Settings.AdxShortcut164, False)
            Dim Shortcut165 As String = ShortcutTranslator(My.Settings.AdxShortcut165, False)
            Dim Shortcut166 As String = ShortcutTranslator(My.Settings.AdxShortcut166, False)
            Dim Shortcut167 As String = ShortcutTranslator(My.Settings.AdxShortcut167, False)
            Dim Shortcut168 As String = ShortcutTranslator(My.Settings.AdxShortcut168, False)
            Dim Shortcut169 As String = ShortcutTranslator(My.Settings.AdxShortcut169, False)
            Dim Shortcut170 As String = ShortcutTranslator(My.Settings.AdxShortcut170, False)
            ' Shortcut171 closes the range that is four rows beyond its number minus one, at index
            ' 174. The next number, 172, is five rows beyond.
            Dim Shortcut171 As String = ShortcutTranslator(My.Settings.AdxShortcut171, False)
            ' Shortcut172 has 171 lower numbers plus items 178 to 182 ahead of it in the display,
            ' 176 rows in all, so its key text appears at zero-based index 176.
            Dim Shortcut172 As String = ShortcutTranslator(My.Settings.AdxShortcut172, False)
            Dim Shortcut173 As String = ShortcutTranslator(My.Settings.AdxShortcut173, False)
            Dim Shortcut174 As String = ShortcutTranslator(My.Settings.AdxShortcut174, False)
            Dim Shortcut175 As String = ShortcutTranslator(My.Settings.AdxShortcut175, False)
            Dim Shortcut176 As String = ShortcutTranslator(My.Settings.AdxShortcut176, False)
            ' Shortcut177 is translated here, before 178 to 182, yet it becomes the very last row
            ' of the list, at zero-based index 181. Items.Count is 181 just before it is added.
            Dim Shortcut177 As String = ShortcutTranslator(My.Settings.AdxShortcut177, False)
            ' Shortcut178 is translated in numeric order, after 177, but shown much earlier, at
            ' zero-based index 123 right after item 123. Its key text therefore sits between the
            ' texts of items 123 and 124 on screen.
            Dim Shortcut178 As String = ShortcutTranslator(My.Settings.AdxShortcut178, False)
            ' Shortcut179 ends up at zero-based index 124, the second of the two rows placed after
            ' item 123.
            Dim Shortcut179 As String = ShortcutTranslator(My.Settings.AdxShortcut179, False)
            ' Shortcut180 is shown at zero-based index 132, after item 130 and before item 181.
            Dim Shortcut180 As String = ShortcutTranslator(My.Settings.AdxShortcut180, False)
            ' Shortcut181 is shown at zero-based index 133, right after item 180 and before item
            ' 131.
            Dim Shortcut181 As String = ShortcutTranslator(My.Settings.AdxShortcut181, False)
            ' Shortcut182, the last call in this block, is shown at zero-based index 175, between
            ' items 171 and 172. Once this returns, all 182 translations are done, and no further
            ' ShortcutTranslator call happens in the method.
            Dim Shortcut182 As String = ShortcutTranslator(My.Settings.AdxShortcut182, False)

            ' The enabled flags are read once into locals. Changes made to My.Settings while the
            ' list is shown do not appear until this method runs again.
            Dim ShortcutEnabled1 As Boolean = My.Settings.AdxShortcutEnabled1
            ' The flag is held as a plain Boolean copy. Assigning it to LvShortcut2.Checked later
            ' does not write back to My.Settings, so any path that saves a changed check state
            ' must write AdxShortcutEnabled2 itself.
            Dim ShortcutEnabled2 As Boolean = My.Settings.AdxShortcutEnabled2
            ' A False flag only leaves the box unchecked. The row is still built and shown with
            ' its name, category and key text, so disabled shortcuts stay in the list.
            Dim ShortcutEnabled3 As Boolean = My.Settings.AdxShortcutEnabled3
            Dim ShortcutEnabled4 As Boolean = My.Settings.AdxShortcutEnabled4
            Dim ShortcutEnabled5 As Boolean = My.Settings.AdxShortcutEnabled5
            Dim ShortcutEnabled6 As Boolean = My.Settings.AdxShortcutEnabled6
            Dim ShortcutEnabled7 As Boolean = My.Settings.AdxShortcutEnabled7
            Dim ShortcutEnabled8 As Boolean = My.Settings.AdxShortcutEnabled8
            Dim ShortcutEnabled9 As Boolean = My.Settings.AdxShortcutEnabled9
            ' Each My.Settings member here is a generated typed property, so AdxShortcutEnabled10
            ' must exist in the project settings for this to compile. A new number needs both its
            ' AdxShortcut and its AdxShortcutEnabled setting defined there.
            Dim ShortcutEnabled10 As Boolean = My.Settings.AdxShortcutEnabled10
            Dim ShortcutEnabled11 As Boolean = My.Settings.AdxShortcutEnabled11
            Dim ShortcutEnabled12 As Boolean = My.Settings.AdxShortcutEnabled12
            Dim ShortcutEnabled13 As Boolean = My.Settings.AdxShortcutEnabled13
            Dim ShortcutEnabled14 As Boolean = My.Settings.AdxShortcutEnabled14
            Dim ShortcutEnabled15 As Boolean = My.Settings.AdxShortcutEnabled15
            Dim ShortcutEnabled16 As Boolean = My.Settings.AdxShortcutEnabled16
            Dim ShortcutEnabled17 As Boolean = My.Settings.AdxShortcutEnabled17
            Dim ShortcutEnabled18 As Boolean = My.Settings.AdxShortcutEnabled18
            Dim ShortcutEnabled19 As Boolean = My.Settings.AdxShortcutEnabled19
            Dim ShortcutEnabled20 As Boolean = My.Settings.AdxShortcutEnabled20
            Dim ShortcutEnabled21 As Boolean = My.Settings.AdxShortcutEnabled21
            Dim ShortcutEnabled22 As Boolean = My.Settings.AdxShortcutEnabled22
            Dim ShortcutEnabled23 As Boolean = My.Settings.AdxShortcutEnabled23
            Dim ShortcutEnabled24 As Boolean = My.Settings.AdxShortcutEnabled24
            Dim ShortcutEnabled25 As Boolean = My.Settings.AdxShortcutEnabled25
            Dim ShortcutEnabled26 As Boolean = My.Settings.AdxShortcutEnabled26
            Dim ShortcutEnabled27 As Boolean = My.Settings.AdxShortcutEnabled27
            Dim ShortcutEnabled28 As Boolean = My.Settings.AdxShortcutEnabled28
            Dim ShortcutEnabled29 As Boolean = My.Settings.AdxShortcutEnabled29
            Dim ShortcutEnabled30 As Boolean = My.Settings.AdxShortcutEnabled30
            Dim ShortcutEnabled31 As Boolean = My.Settings.AdxShortcutEnabled31
            Dim ShortcutEnabled32 As Boolean = My.Settings.AdxShortcutEnabled32
            Dim ShortcutEnabled33 As Boolean = My.Settings.AdxShortcutEnabled33
            Dim ShortcutEnabled34 As Boolean = My.Settings.AdxShortcutEnabled34
            Dim ShortcutEnabled35 As Boolean = My.Settings.AdxShortcutEnabled35
            Dim ShortcutEnabled36 As Boolean = My.Settings.AdxShortcutEnabled36
            Dim ShortcutEnabled37 As Boolean = My.Settings.AdxShortcutEnabled37
            Dim ShortcutEnabled38 As Boolean = My.Settings.AdxShortcutEnabled38
            Dim ShortcutEnabled39 As Boolean = My.Settings.AdxShortcutEnabled39
            Dim ShortcutEnabled40 As Boolean = My.Settings.AdxShortcutEnabled40
            Dim ShortcutEnabled41 As Boolean = My.Settings.AdxShortcutEnabled41
            Dim ShortcutEnabled42 As Boolean = My.Settings.AdxShortcutEnabled42
            Dim ShortcutEnabled43 As Boolean = My.Settings.AdxShortcutEnabled43
            Dim ShortcutEnabled44 As Boolean = My.Settings.AdxShortcutEnabled44
            Dim ShortcutEnabled45 As Boolean = My.Settings.AdxShortcutEnabled45
            Dim ShortcutEnabled46 As Boolean = My.Settings.AdxShortcutEnabled46
            Dim ShortcutEnabled47 As Boolean = My.Settings.AdxShortcutEnabled47
            Dim ShortcutEnabled48 As Boolean = My.Settings.AdxShortcutEnabled48
            Dim ShortcutEnabled49 As Boolean = My.Settings.AdxShortcutEnabled49
            ' These reads happen only after all translations have returned. The flag for number 50
            ' becomes the check state of the row at zero-based index 49.
            Dim ShortcutEnabled50 As Boolean = My.Settings.AdxShortcutEnabled50
            Dim ShortcutEnabled51 As Boolean = My.Settings.AdxShortcutEnabled51
            Dim ShortcutEnabled52 As Boolean = My.Settings.AdxShortcutEnabled52
            Dim ShortcutEnabled53 As Boolean = My.Settings.AdxShortcutEnabled53
            Dim ShortcutEnabled54 As Boolean = My.Settings.AdxShortcutEnabled54
            Dim ShortcutEnabled55 As Boolean = My.Settings.AdxShortcutEnabled55
            Dim ShortcutEnabled56 As Boolean = My.Settings.AdxShortcutEnabled56
            Dim ShortcutEnabled57 As Boolean = My.Settings.AdxShortcutEnabled57
            Dim ShortcutEnabled58 As Boolean = My.Settings.AdxShortcutEnabled58
            Dim ShortcutEnabled59 As Boolean = My.Settings.AdxShortcutEnabled59
            Dim ShortcutEnabled60 As Boolean = My.Settings.AdxShortcutEnabled60
            Dim ShortcutEnabled61 As Boolean = My.Settings.AdxShortcutEnabled61
            Dim ShortcutEnabled62 As Boolean = My.Settings.AdxShortcutEnabled62
            Dim ShortcutEnabled63 As Boolean = My.Settings.AdxShortcutEnabled63
            Dim ShortcutEnabled64 As Boolean = My.Settings.AdxShortcutEnabled64
            Dim ShortcutEnabled65 As Boolean = My.Settings.AdxShortcutEnabled65
            Dim ShortcutEnabled66 As Boolean = My.Settings.AdxShortcutEnabled66
            Dim ShortcutEnabled67 As Boolean = My.Settings.AdxShortcutEnabled67
            Dim ShortcutEnabled68 As Boolean = My.Settings.AdxShortcutEnabled68
            Dim ShortcutEnabled69 As Boolean = My.Settings.AdxShortcutEnabled69
            Dim ShortcutEnabled70 As Boolean = My.Settings.AdxShortcutEnabled70
            Dim ShortcutEnabled71 As Boolean = My.Settings.AdxShortcutEnabled71
            Dim ShortcutEnabled72 As Boolean = My.Settings.AdxShortcutEnabled72
            Dim ShortcutEnabled73 As Boolean = My.Settings.AdxShortcutEnabled73
            Dim ShortcutEnabled74 As Boolean = My.Settings.AdxShortcutEnabled74
            Dim ShortcutEnabled75 As Boolean = My.Settings.AdxShortcutEnabled75
            Dim ShortcutEnabled76 As Boolean = My.Settings.AdxShortcutEnabled76
            Dim ShortcutEnabled77 As Boolean = My.Settings.AdxShortcutEnabled77
            Dim ShortcutEnabled78 As Boolean = My.Settings.AdxShortcutEnabled78
            Dim ShortcutEnabled79 As Boolean = My.Settings.AdxShortcutEnabled79
            Dim ShortcutEnabled80 As Boolean = My.Settings.AdxShortcutEnabled80
            Dim ShortcutEnabled81 As Boolean = My.Settings.AdxShortcutEnabled81
            Dim ShortcutEnabled82 As Boolean = My.Settings.AdxShortcutEnabled82
            Dim ShortcutEnabled83 As Boolean = My.Settings.AdxShortcutEnabled83
            Dim ShortcutEnabled84 As Boolean = My.Settings.AdxShortcutEnabled84
            Dim ShortcutEnabled85 As Boolean = My.Settings.AdxShortcutEnabled85
            Dim ShortcutEnabled86 As Boolean = My.Settings.AdxShortcutEnabled86
            Dim ShortcutEnabled87 As Boolean = My.Settings.AdxShortcutEnabled87
            Dim ShortcutEnabled88 As Boolean = My.Settings.AdxShortcutEnabled88
            Dim ShortcutEnabled89 As Boolean = My.Settings.AdxShortcutEnabled89
            Dim ShortcutEnabled90 As Boolean = My.Settings.AdxShortcutEnabled90
            Dim ShortcutEnabled91 As Boolean = My.Settings.AdxShortcutEnabled91
            Dim ShortcutEnabled92 As Boolean = My.Settings.AdxShortcutEnabled92
            Dim ShortcutEnabled93 As Boolean = My.Settings.AdxShortcutEnabled93
            Dim ShortcutEnabled94 As Boolean = My.Settings.AdxShortcutEnabled94
            Dim ShortcutEnabled95 As Boolean = My.Settings.AdxShortcutEnabled95
            Dim ShortcutEnabled96 As Boolean = My.Settings.AdxShortcutEnabled96
            Dim ShortcutEnabled97 As Boolean = My.Settings.AdxShortcutEnabled97
            Dim ShortcutEnabled98 As Boolean = My.Settings.AdxShortcutEnabled98
            Dim ShortcutEnabled99 As Boolean = My.Settings.AdxShortcutEnabled99
            Dim ShortcutEnabled100 As Boolean = My.Settings.AdxShortcutEnabled100
            Dim ShortcutEnabled101 As Boolean = My.Settings.AdxShortcutEnabled101
            Dim ShortcutEnabled102 As Boolean = My.Settings.AdxShortcutEnabled102
            Dim ShortcutEnabled103 As Boolean = My.Settings.AdxShortcutEnabled103
            Dim ShortcutEnabled104 As Boolean = My.Settings.AdxShortcutEnabled104
            Dim ShortcutEnabled105 As Boolean = My.Settings.AdxShortcutEnabled105
            Dim ShortcutEnabled106 As Boolean = My.Settings.AdxShortcutEnabled106
            Dim ShortcutEnabled107 As Boolean = My.Settings.AdxShortcutEnabled107
            Dim ShortcutEnabled108 As Boolean = My.Settings.AdxShortcutEnabled108
            Dim ShortcutEnabled109 As Boolean = My.Settings.AdxShortcutEnabled109
            Dim ShortcutEnabled110 As Boolean = My.Settings.AdxShortcutEnabled110
            Dim ShortcutEnabled111 As Boolean = My.Settings.AdxShortcutEnabled111
            Dim ShortcutEnabled112 As Boolean = My.Settings.AdxShortcutEnabled112
            Dim ShortcutEnabled113 As Boolean = My.Settings.AdxShortcutEnabled113
            Dim ShortcutEnabled114 As Boolean = My.Settings.AdxShortcutEnabled114
            Dim ShortcutEnabled115 As Boolean = My.Settings.AdxShortcutEnabled115
            Dim ShortcutEnabled116 As Boolean = My.Settings.AdxShortcutEnabled116
            Dim ShortcutEnabled117 As Boolean = My.Settings.AdxShortcutEnabled117
            Dim ShortcutEnabled118 As Boolean = My.Settings.AdxShortcutEnabled118
            Dim ShortcutEnabled119 As Boolean = My.Settings.AdxShortcutEnabled119
            Dim ShortcutEnabled120 As Boolean = My.Settings.AdxShortcutEnabled120
            Dim ShortcutEnabled121 As Boolean = My.Settings.AdxShortcutEnabled121
            Dim ShortcutEnabled122 As Boolean = My.Settings.AdxShortcutEnabled122
            ' ShortcutEnabled123 sets the box of the row at zero-based index 122, the last row
            ' whose position still matches its number minus one.
            Dim ShortcutEnabled123 As Boolean = My.Settings.AdxShortcutEnabled123
            ' ShortcutEnabled124 sets the box at zero-based index 125. Code that maps a clicked
            ' row back to a setting has to read index 125 as number 124, not 126.
            Dim ShortcutEnabled124 As Boolean = My.Settings.AdxShortcutEnabled124
            Dim ShortcutEnabled125 As Boolean = My.Settings.AdxShortcutEnabled125
            Dim ShortcutEnabled126 As Boolean = My.Settings.AdxShortcutEnabled126
            Dim ShortcutEnabled127 As Boolean = My.Settings.AdxShortcutEnabled127
            Dim ShortcutEnabled128 As Boolean = My.Settings.AdxShortcutEnabled128
            Dim ShortcutEnabled129 As Boolean = My.Settings.AdxShortcutEnabled129
            Dim ShortcutEnabled130 As Boolean = My.Settings.AdxShortcutEnabled130
            ' ShortcutEnabled131 sets the row at zero-based index 134. Taking the index plus one
            ' would read that row as number 135.
            Dim ShortcutEnabled131 As Boolean = My.Settings.AdxShortcutEnabled131
            Dim ShortcutEnabled132 As Boolean = My.Settings.AdxShortcutEnabled132
            Dim ShortcutEnabled133 As Boolean = My.Settings.AdxShortcutEnabled133
            Dim ShortcutEnabled134 As Boolean = My.Settings.AdxShortcutEnabled134
            Dim ShortcutEnabled135 As Boolean = My.Settings.AdxShortcutEnabled135
            Dim ShortcutEnabled136 As Boolean = My.Settings.AdxShortcutEnabled136
            Dim ShortcutEnabled137 As Boolean = My.Settings.AdxShortcutEnabled137
            Dim ShortcutEnabled138 As Boolean = My.Settings.AdxShortcutEnabled138
            Dim ShortcutEnabled139 As Boolean = My.Settings.AdxShortcutEnabled139
            Dim ShortcutEnabled140 As Boolean = My.Settings.AdxShortcutEnabled140
            Dim ShortcutEnabled141 As Boolean = My.Settings.AdxShortcutEnabled141
            Dim ShortcutEnabled142 As Boolean = My.Settings.AdxShortcutEnabled142
            Dim ShortcutEnabled143 As Boolean = My.Settings.AdxShortcutEnabled143
            Dim ShortcutEnabled144 As Boolean = My.Settings.AdxShortcutEnabled144
            Dim ShortcutEnabled145 As Boolean = My.Settings.AdxShortcutEnabled145
            Dim ShortcutEnabled146 As Boolean = My.Settings.AdxShortcutEnabled146
            Dim ShortcutEnabled147 As Boolean = My.Settings.AdxShortcutEnabled147
            Dim ShortcutEnabled148 As Boolean = My.Settings.AdxShortcutEnabled148
            Dim ShortcutEnabled149 As Boolean = My.Settings.AdxShortcutEnabled149
            Dim ShortcutEnabled150 As Boolean = My.Settings.AdxShortcutEnabled150
            Dim ShortcutEnabled151 As Boolean = My.Settings.AdxShortcutEnabled151
            Dim ShortcutEnabled152 As Boolean = My.Settings.AdxShortcutEnabled152
            Dim ShortcutEnabled153 As Boolean = My.Settings.AdxShortcutEnabled153
            Dim ShortcutEnabled154 As Boolean = My.Settings.AdxShortcutEnabled154
            Dim ShortcutEnabled155 As Boolean = My.Settings.AdxShortcutEnabled155
            Dim ShortcutEnabled156 As Boolean = My.Settings.AdxShortcutEnabled156
            Dim ShortcutEnabled157 As Boolean = My.Settings.AdxShortcutEnabled157
            Dim ShortcutEnabled158 As Boolean = My.Settings.AdxShortcutEnabled158
            Dim ShortcutEnabled159 As Boolean = My.Settings.AdxShortcutEnabled159
            Dim ShortcutEnabled160 As Boolean = My.Settings.AdxShortcutEnabled160
            Dim ShortcutEnabled161 As Boolean = My.Settings.AdxShortcutEnabled161
            Dim ShortcutEnabled162 As Boolean = My.Settings.AdxShortcutEnabled162
            Dim ShortcutEnabled163 As Boolean = My.Settings.AdxShortcutEnabled163
            Dim ShortcutEnabled164 As Boolean = My.Settings.AdxShortcutEnabled164
            Dim ShortcutEnabled165 As Boolean = My.Settings.AdxShortcutEnabled165
            Dim ShortcutEnabled166 As Boolean = My.Settings.AdxShortcutEnabled166
            Dim ShortcutEnabled167 As Boolean = My.Settings.AdxShortcutEnabled167
            Dim ShortcutEnabled168 As Boolean = My.Settings.AdxShortcutEnabled168
            Dim ShortcutEnabled169 As Boolean = My.Settings.AdxShortcutEnabled169
            Dim ShortcutEnabled170 As Boolean = My.Settings.AdxShortcutEnabled170
            Dim ShortcutEnabled171 As Boolean = My.Settings.AdxShortcutEnabled171
            ' ShortcutEnabled172 sets the row at zero-based index 176. Taking the index plus one
            ' would give 177, the wrong setting.
            Dim ShortcutEnabled172 As Boolean = My.Settings.AdxShortcutEnabled172
            Dim ShortcutEnabled173 As Boolean = My.Settings.AdxShortcutEnabled173
            Dim ShortcutEnabled174 As Boolean = My.Settings.AdxShortcutEnabled174
            Dim ShortcutEnabled175 As Boolean = My.Settings.AdxShortcutEnabled175
            Dim ShortcutEnabled176 As Boolean = My.Settings.AdxShortcutEnabled176
            Dim ShortcutEnabled177 As Boolean = My.Settings.AdxShortcutEnabled177
            ' ShortcutEnabled178 sets the row at zero-based index 123. Reading the row at index
            ' 123 as number 124 would toggle the wrong setting.
            Dim ShortcutEnabled178 As Boolean = My.Settings.AdxShortcutEnabled178
            ' ShortcutEnabled179 belongs to zero-based index 124, which the index plus one would
            ' misread as 125.
            Dim ShortcutEnabled179 As Boolean = My.Settings.AdxShortcutEnabled179
            ' ShortcutEnabled180 belongs to zero-based index 132, and ShortcutEnabled181 on the
            ' next statement belongs to index 133.
            Dim ShortcutEnabled180 As Boolean = My.Settings.AdxShortcutEnabled180
            Dim ShortcutEnabled181 As Boolean = My.Settings.AdxShortcutEnabled181
            ' ShortcutEnabled182 belongs to zero-based index 175. This is the last My.Settings
            ' read in the method, and nothing after it touches the settings again.
            Dim ShortcutEnabled182 As Boolean = My.Settings.AdxShortcutEnabled182

            ' Names and categories are looked up by the same number as the setting. A mismatch
            ' between a VELBENO_Language member and its setting number shows the wrong label next
            ' to the key assignment.
            Dim ShortcutName1 As String = VELBENO_Language.ShortcutName1
            ' ShortcutName2 becomes LvShortcut2.Text, the first column of the row at zero-based
            ' index 1. The text is whatever VELBENO_Language returns at the moment of this read,
            ' so a later change to that source does not show until ShortcutsLoad runs again.
            Dim ShortcutName2 As String = VELBENO_Language.ShortcutName2
            Dim ShortcutName3 As String = VELBENO_Language.ShortcutName3
            Dim ShortcutName4 As String = VELBENO_Language.ShortcutName4
            Dim ShortcutName5 As String = VELBENO_Language.ShortcutName5
            Dim ShortcutName6 As String = VELBENO_Language.ShortcutName6
            Dim ShortcutName7 As String = VELBENO_Language.ShortcutName7
            Dim ShortcutName8 As String = VELBENO_Language.ShortcutName8
            Dim ShortcutName9 As String = VELBENO_Language.ShortcutName9
            ' Name and setting share the number. ShortcutName10 labels the row that also shows the
            ' translated AdxShortcut10 and the AdxShortcutEnabled10 box, at zero-based index 9.
            Dim ShortcutName10 As String = VELBENO_Language.ShortcutName10
            Dim ShortcutName11 As String = VELBENO_Language.ShortcutName11
            Dim ShortcutName12 As String = VELBENO_Language.ShortcutName12
            Dim ShortcutName13 As String = VELBENO_Language.ShortcutName13
            Dim ShortcutName14 As String = VELBENO_Language.ShortcutName14
            Dim ShortcutName15 As String = VELBENO_Language.ShortcutName15
            Dim ShortcutName16 As String = VELBENO_Language.ShortcutName16
            Dim ShortcutName17 As String = VELBENO_Language.ShortcutName17
            Dim ShortcutName18 As String = VELBENO_Language.ShortcutName18
            Dim ShortcutName19 As String = VELBENO_Language.ShortcutName19
            Dim ShortcutName20 As String = VELBENO_Language.ShortcutName20
            Dim ShortcutName21 As String = VELBENO_Language.ShortcutName21
            Dim ShortcutName22 As String = VELBENO_Language.ShortcutName22
            Dim ShortcutName23 As String = VELBENO_Language.ShortcutName23
            Dim ShortcutName24 As String = VELBENO_Language.ShortcutName24
            Dim ShortcutName25 As String = VELBENO_Language.ShortcutName25
            Dim ShortcutName26 As String = VELBENO_Language.ShortcutName26
            Dim ShortcutName27 As String = VELBENO_Language.ShortcutName27
            Dim ShortcutName28 As String = VELBENO_Language.ShortcutName28
            Dim ShortcutName29 As String = VELBENO_Language.ShortcutName29
            Dim ShortcutName30 As String = VELBENO_Language.ShortcutName30
            Dim ShortcutName31 As String = VELBENO_Language.ShortcutName31
            Dim ShortcutName32 As String = VELBENO_Language.ShortcutName32
            Dim ShortcutName33 As String = VELBENO_Language.ShortcutName33
            Dim ShortcutName34 As String = VELBENO_Language.ShortcutName34
            Dim ShortcutName35 As String = VELBENO_Language.ShortcutName35
            Dim ShortcutName36 As String = VELBENO_Language.ShortcutName36
            Dim ShortcutName37 As String = VELBENO_Language.ShortcutName37
            Dim ShortcutName38 As String = VELBENO_Language.ShortcutName38
            Dim ShortcutName39 As String = VELBENO_Language.ShortcutName39
            Dim ShortcutName40 As String = VELBENO_Language.ShortcutName40
            Dim ShortcutName41 As String = VELBENO_Language.ShortcutName41
            Dim ShortcutName42 As String = VELBENO_Language.ShortcutName42
            Dim ShortcutName43 As String = VELBENO_Language.ShortcutName43
            Dim ShortcutName44 As String = VELBENO_Language.ShortcutName44
            Dim ShortcutName45 As String = VELBENO_Language.ShortcutName45
            Dim ShortcutName46 As String = VELBENO_Language.ShortcutName46
            Dim ShortcutName47 As String = VELBENO_Language.ShortcutName47
            Dim ShortcutName48 As String = VELBENO_Language.ShortcutName48
            Dim ShortcutName49 As String = VELBENO_Language.ShortcutName49
            Dim ShortcutName50 As String = VELBENO_Language.ShortcutName50
            Dim ShortcutName51 As String = VELBENO_Language.ShortcutName51
            Dim ShortcutName52 As String = VELBENO_Language.ShortcutName52
            Dim ShortcutName53 As String = VELBENO_Language.ShortcutName53
            Dim ShortcutName54 As String = VELBENO_Language.ShortcutName54
            Dim ShortcutName55 As String = VELBENO_Language.ShortcutName55
            Dim ShortcutName56 As String = VELBENO_Language.ShortcutName56
            Dim ShortcutName57 As String = VELBENO_Language.ShortcutName57
            Dim ShortcutName58 As String = VELBENO_Language.ShortcutName58
            Dim ShortcutName59 As String = VELBENO_Language.ShortcutName59
            Dim ShortcutName60 As String = VELBENO_Language.ShortcutName60
            Dim ShortcutName61 As String = VELBENO_Language.ShortcutName61
            Dim ShortcutName62 As String = VELBENO_Language.ShortcutName62
            Dim ShortcutName63 As String = VELBENO_Language.ShortcutName63
            Dim ShortcutName64 As String = VELBENO_Language.ShortcutName64
            Dim ShortcutName65 As String = VELBENO_Language.ShortcutName65
            Dim ShortcutName66 As String = VELBENO_Language.ShortcutName66
            Dim ShortcutName67 As String = VELBENO_Language.ShortcutName67
            Dim ShortcutName68 As String = VELBENO_Language.ShortcutName68
            Dim ShortcutName69 As String = VELBENO_Language.ShortcutName69
            Dim ShortcutName70 As String = VELBENO_Language.ShortcutName70
            Dim ShortcutName71 As String = VELBENO_Language.ShortcutName71
            Dim ShortcutName72 As String = VELBENO_Language.ShortcutName72
            Dim ShortcutName73 As String = VELBENO_Language.ShortcutName73
            Dim ShortcutName74 As String = VELBENO_Language.ShortcutName74
            Dim ShortcutName75 As String = VELBENO_Language.ShortcutName75
            Dim ShortcutName76 As String = VELBENO_Language.ShortcutName76
            Dim ShortcutName77 As String = VELBENO_Language.ShortcutName77
            Dim ShortcutName78 As String = VELBENO_Language.ShortcutName78
            Dim ShortcutName79 As String = VELBENO_Language.ShortcutName79
            Dim ShortcutName80 As String = VELBENO_Language.ShortcutName80
            Dim ShortcutName81 As String = VELBENO_Language.ShortcutName81
            Dim ShortcutName82 As String = VELBENO_Language.ShortcutName82
            Dim ShortcutName83 As String = VELBENO_Language.ShortcutName83
            Dim ShortcutName84 As String = VELBENO_Language.ShortcutName84
            Dim ShortcutName85 As String = VELBENO_Language.ShortcutName85
            Dim ShortcutName86 As String = VELBENO_Language.ShortcutName86
            Dim ShortcutName87 As String = VELBENO_Language.ShortcutName87
            Dim ShortcutName88 As String = VELBENO_Language.ShortcutName88
            Dim ShortcutName89 As String = VELBENO_Language.ShortcutName89
            Dim ShortcutName90 As String = VELBENO_Language.ShortcutName90
            Dim ShortcutName91 As String = VELBENO_Language.ShortcutName91
            Dim ShortcutName92 As String = VELBENO_Language.ShortcutName92
            Dim ShortcutName93 As String = VELBENO_Language.ShortcutName93
            Dim ShortcutName94 As String = VELBENO_Language.ShortcutName94
            Dim ShortcutName95 As String = VELBENO_Language.ShortcutName95
            Dim ShortcutName96 As String = VELBENO_Language.ShortcutName96
            Dim ShortcutName97 As String = VELBENO_Language.ShortcutName97
            Dim ShortcutName98 As String = VELBENO_Language.ShortcutName98
            Dim ShortcutName99 As String = VELBENO_Language.ShortcutName99
            Dim ShortcutName100 As String = VELBENO_Language.ShortcutName100
            Dim ShortcutName101 As String = VELBENO_Language.ShortcutName101
            Dim ShortcutName102 As String = VELBENO_Language.ShortcutName102
            Dim ShortcutName103 As String = VELBENO_Language.ShortcutName103
            Dim ShortcutName104 As String = VELBENO_Language.ShortcutName104
            Dim ShortcutName105 As String = VELBENO_Language.ShortcutName105
            Dim ShortcutName106 As String = VELBENO_Language.ShortcutName106
            Dim ShortcutName107 As String = VELBENO_Language.ShortcutName107
            Dim ShortcutName108 As String = VELBENO_Language.ShortcutName108
            Dim ShortcutName109 As String = VELBENO_Language.ShortcutName109
            Dim ShortcutName110 As String = VELBENO_Language.ShortcutName110
            Dim ShortcutName111 As String = VELBENO_Language.ShortcutName111
            Dim ShortcutName112 As String = VELBENO_Language.ShortcutName112
            Dim ShortcutName113 As String = VELBENO_Language.ShortcutName113
            Dim ShortcutName114 As String = VELBENO_Language.ShortcutName114
            Dim ShortcutName115 As String = VELBENO_Language.ShortcutName115
            Dim ShortcutName116 As String = VELBENO_Language.ShortcutName116
            Dim ShortcutName117 As String = VELBENO_Language.ShortcutName117
            Dim ShortcutName118 As String = VELBENO_Language.ShortcutName118
            Dim ShortcutName119 As String = VELBENO_Language.ShortcutName119
            Dim ShortcutName120 As String = VELBENO_Language.ShortcutName120
            Dim ShortcutName121 As String = VELBENO_Language.ShortcutName121
            Dim ShortcutName122 As String = VELBENO_Language.ShortcutName122
            ' ShortcutName123 labels zero-based index 122. The next label on screen is
            ' ShortcutName178, not ShortcutName124.
            Dim ShortcutName123 As String = VELBENO_Language.ShortcutName123
            ' ShortcutName124 labels zero-based index 125, three rows after ShortcutName123 on
            ' screen.
            Dim ShortcutName124 As String = VELBENO_Language.ShortcutName124
            Dim ShortcutName125 As String = VELBENO_Language.ShortcutName125
            Dim ShortcutName126 As String = VELBENO_Language.ShortcutName126
            Dim ShortcutName127 As String = VELBENO_Language.ShortcutName127
            Dim ShortcutName128 As String = VELBENO_Language.ShortcutName128
            Dim ShortcutName129 As String = VELBENO_Language.ShortcutName129
            Dim ShortcutName130 As String = VELBENO_Language.ShortcutName130
            ' ShortcutName131 labels zero-based index 134 and is shown right after
            ' ShortcutName181.
            Dim ShortcutName131 As String = VELBENO_Language.ShortcutName131
            Dim ShortcutName132 As String = VELBENO_Language.ShortcutName132
            Dim ShortcutName133 As String = VELBENO_Language.ShortcutName133
            Dim ShortcutName134 As String = VELBENO_Language.ShortcutName134
            Dim ShortcutName135 As String = VELBENO_Language.ShortcutName135
            Dim ShortcutName136 As String = VELBENO_Language.ShortcutName136
            Dim ShortcutName137 As String = VELBENO_Language.ShortcutName137
            Dim ShortcutName138 As String = VELBENO_Language.ShortcutName138
            Dim ShortcutName139 As String = VELBENO_Language.ShortcutName139
            Dim ShortcutName140 As String = VELBENO_Language.ShortcutName140
            Dim ShortcutName141 As String = VELBENO_Language.ShortcutName141
            Dim ShortcutName142 As String = VELBENO_Language.ShortcutName142
            Dim ShortcutName143 As String = VELBENO_Language.ShortcutName143
            Dim ShortcutName144 As String = VELBENO_Language.ShortcutName144
            Dim ShortcutName145 As String = VELBENO_Language.ShortcutName145
            Dim ShortcutName146 As String = VELBENO_Language.ShortcutName146
            Dim ShortcutName147 As String = VELBENO_Language.ShortcutName147
            Dim ShortcutName148 As String = VELBENO_Language.ShortcutName148
            Dim ShortcutName149 As String = VELBENO_Language.ShortcutName149
            Dim ShortcutName150 As String = VELBENO_Language.ShortcutName150
            Dim ShortcutName151 As String = VELBENO_Language.ShortcutName151
            Dim ShortcutName152 As String = VELBENO_Language.ShortcutName152
            Dim ShortcutName153 As String = VELBENO_Language.ShortcutName153
            Dim ShortcutName154 As String = VELBENO_Language.ShortcutName154
            Dim ShortcutName155 As String = VELBENO_Language.ShortcutName155
            Dim ShortcutName156 As String = VELBENO_Language.ShortcutName156
            Dim ShortcutName157 As String = VELBENO_Language.ShortcutName157
            Dim ShortcutName158 As String = VELBENO_Language.ShortcutName158
            Dim ShortcutName159 As String = VELBENO_Language.ShortcutName159
            Dim ShortcutName160 As String = VELBENO_Language.ShortcutName160
            Dim ShortcutName161 As String = VELBENO_Language.ShortcutName161
            Dim ShortcutName162 As String = VELBENO_Language.ShortcutName162
            Dim ShortcutName163 As String = VELBENO_Language.ShortcutName163
            Dim ShortcutName164 As String = VELBENO_Language.ShortcutName164
            Dim ShortcutName165 As String = VELBENO_Language.ShortcutName165
            Dim ShortcutName166 As String = VELBENO_Language.ShortcutName166
            Dim ShortcutName167 As String = VELBENO_Language.ShortcutName167
            Dim ShortcutName168 As String = VELBENO_Language.ShortcutName168
            Dim ShortcutName169 As String = VELBENO_Language.ShortcutName169
            Dim ShortcutName170 As String = VELBENO_Language.ShortcutName170
            Dim ShortcutName171 As String = VELBENO_Language.ShortcutName171
            ' ShortcutName172 labels zero-based index 176 and is shown right after
            ' ShortcutName182.
            Dim ShortcutName172 As String = VELBENO_Language.ShortcutName172
            Dim ShortcutName173 As String = VELBENO_Language.ShortcutName173
            Dim ShortcutName174 As String = VELBENO_Language.ShortcutName174
            Dim ShortcutName175 As String = VELBENO_Language.ShortcutName175
            Dim ShortcutName176 As String = VELBENO_Language.ShortcutName176
            Dim ShortcutName177 As String = VELBENO_Language.ShortcutName177
            ' ShortcutName178 labels zero-based index 123, between ShortcutName123 and
            ' ShortcutName179.
            Dim ShortcutName178 As String = VELBENO_Language.ShortcutName178
            Dim ShortcutName179 As String = VELBENO_Language.ShortcutName179
            ' ShortcutName180 labels zero-based index 132, between ShortcutName130 and
            ' ShortcutName181.
            Dim ShortcutName180 As String = VELBENO_Language.ShortcutName180
            Dim ShortcutName181 As String = VELBENO_Language.ShortcutName181
            ' ShortcutName182 labels zero-based index 175, between ShortcutName171 and
            ' ShortcutName172.
            Dim ShortcutName182 As String = VELBENO_Language.ShortcutName182

            ' Categories are read in numeric order, like the names, and become SubItems(1).
            ' Nothing in this method groups rows by category. Rows with equal categories sit
            ' together on screen only when the Add order at the end puts them side by side.
            Dim ShortcutCategory1 As String = VELBENO_Language.ShortcutCategory1
            Dim ShortcutCategory2 As String = VELBENO_Language.ShortcutCategory2
            Dim ShortcutCategory3 As String = VELBENO_Language.ShortcutCategory3
            Dim ShortcutCategory4 As String = VELBENO_Language.ShortcutCategory4
            Dim ShortcutCategory5 As String = VELBENO_Language.ShortcutCategory5
            Dim ShortcutCategory6 As String = VELBENO_Language.ShortcutCategory6
            Dim ShortcutCategory7 As String = VELBENO_Language.ShortcutCategory7
            Dim ShortcutCategory8 As String = VELBENO_Language.ShortcutCategory8
            Dim ShortcutCategory9 As String = VELBENO_Language.ShortcutCategory9
            Dim ShortcutCategory10 As String = VELBENO_Language.ShortcutCategory10
            Dim ShortcutCategory11 As String = VELBENO_Language.ShortcutCategory11
            Dim ShortcutCategory12 As String = VELBENO_Language.ShortcutCategory12
            Dim ShortcutCategory13 As String = VELBENO_Language.ShortcutCategory13
            Dim ShortcutCategory14 As String = VELBENO_Language.ShortcutCategory14
            Dim ShortcutCategory15 As String = VELBENO_Language.ShortcutCategory15
            Dim ShortcutCategory16 As String = VELBENO_Language.ShortcutCategory16
            Dim ShortcutCategory17 As String = VELBENO_Language.ShortcutCategory17
            Dim ShortcutCategory18 As String = VELBENO_Language.ShortcutCategory18
            Dim ShortcutCategory19 As String = VELBENO_Language.ShortcutCategory19
            Dim ShortcutCategory20 As String = VELBENO_Language.ShortcutCategory20
            Dim ShortcutCategory21 As String = VELBENO_Language.ShortcutCategory21
            Dim ShortcutCategory22 As String = VELBENO_Language.ShortcutCategory22
            Dim ShortcutCategory23 As String = VELBENO_Language.ShortcutCategory23
            Dim ShortcutCategory24 As String = VELBENO_Language.ShortcutCategory24
            Dim ShortcutCategory25 As String = VELBENO_Language.ShortcutCategory25
            Dim ShortcutCategory26 As String = VELBENO_Language.ShortcutCategory26
            Dim ShortcutCategory27 As String = VELBENO_Language.ShortcutCategory27
            Dim ShortcutCategory28 As String = VELBENO_Language.ShortcutCategory28
            Dim ShortcutCategory29 As String = VELBENO_Language.ShortcutCategory29
            Dim ShortcutCategory30 As String = VELBENO_Language.ShortcutCategory30
            Dim ShortcutCategory31 As String = VELBENO_Language.ShortcutCategory31
            Dim ShortcutCategory32 As String = VELBENO_Language.ShortcutCategory32
            Dim ShortcutCategory33 As String = VELBENO_Language.ShortcutCategory33
            Dim ShortcutCategory34 As String = VELBENO_Language.ShortcutCategory34
            Dim ShortcutCategory35 As String = VELBENO_Language.ShortcutCategory35
            Dim ShortcutCategory36 As String = VELBENO_Language.ShortcutCategory36
            Dim ShortcutCategory37 As String = VELBENO_Language.ShortcutCategory37
            Dim ShortcutCategory38 As String = VELBENO_Language.ShortcutCategory38
            Dim ShortcutCategory39 As String = VELBENO_Language.ShortcutCategory39
            Dim ShortcutCategory40 As String = VELBENO_Language.ShortcutCategory40
            Dim ShortcutCategory41 As String = VELBENO_Language.ShortcutCategory41
            Dim ShortcutCategory42 As String = VELBENO_Language.ShortcutCategory42
            Dim ShortcutCategory43 As String = VELBENO_Language.ShortcutCategory43
            Dim ShortcutCategory44 As String = VELBENO_Language.ShortcutCategory44
            Dim ShortcutCategory45 As String = VELBENO_Language.ShortcutCategory45
            Dim ShortcutCategory46 As String = VELBENO_Language.ShortcutCategory46
            Dim ShortcutCategory47 As String = VELBENO_Language.ShortcutCategory47
            Dim ShortcutCategory48 As String = VELBENO_Language.ShortcutCategory48
            Dim ShortcutCategory49 As String = VELBENO_Language.ShortcutCategory49
            ' ShortcutCategory50 is shown in the second column of zero-based index 49.
            Dim ShortcutCategory50 As String = VELBENO_Language.ShortcutCategory50
            Dim ShortcutCategory51 As String = VELBENO_Language.ShortcutCategory51
            Dim ShortcutCategory52 As String = VELBENO_Language.ShortcutCategory52
            Dim ShortcutCategory53 As String = VELBENO_Language.ShortcutCategory53
            Dim ShortcutCategory54 As String = VELBENO_Language.ShortcutCategory54
            Dim ShortcutCategory55 As String = VELBENO_Language.ShortcutCategory55
            Dim ShortcutCategory56 As String = VELBENO_Language.ShortcutCategory56
            Dim ShortcutCategory57 As String = VELBENO_Language.ShortcutCategory57
            Dim ShortcutCategory58 As String = VELBENO_Language.ShortcutCategory58
            Dim ShortcutCategory59 As String = VELBENO_Language.ShortcutCategory59
            Dim ShortcutCategory60 As String = VELBENO_Language.ShortcutCategory60
            Dim ShortcutCategory61 As String = VELBENO_Language.ShortcutCategory61
            Dim ShortcutCategory62 As String = VELBENO_Language.ShortcutCategory62
            Dim ShortcutCategory63 As String = VELBENO_Language.ShortcutCategory63
            Dim ShortcutCategory64 As String = VELBENO_Language.ShortcutCategory64
            Dim ShortcutCategory65 As String = VELBENO_Language.ShortcutCategory65
            Dim ShortcutCategory66 As String = VELBENO_Language.ShortcutCategory66
            Dim ShortcutCategory67 As String = VELBENO_Language.ShortcutCategory67
            Dim ShortcutCategory68 As String = VELBENO_Language.ShortcutCategory68
            Dim ShortcutCategory69 As String = VELBENO_Language.ShortcutCategory69
            Dim ShortcutCategory70 As String = VELBENO_Language.ShortcutCategory70
            Dim ShortcutCategory71 As String = VELBENO_Language.ShortcutCategory71
            Dim ShortcutCategory72 As String = VELBENO_Language.ShortcutCategory72
            Dim ShortcutCategory73 As String = VELBENO_Language.ShortcutCategory73
            Dim ShortcutCategory74 As String = VELBENO_Language.ShortcutCategory74
            Dim ShortcutCategory75 As String = VELBENO_Language.ShortcutCategory75
            Dim ShortcutCategory76 As String = VELBENO_Language.ShortcutCategory76
            Dim ShortcutCategory77 As String = VELBENO_Language.ShortcutCategory77
            Dim ShortcutCategory78 As String = VELBENO_Language.ShortcutCategory78
            Dim ShortcutCategory79 As String = VELBENO_Language.ShortcutCategory79
            Dim ShortcutCategory80 As String = VELBENO_Language.ShortcutCategory80
            Dim ShortcutCategory81 As String = VELBENO_Language.ShortcutCategory81
            Dim ShortcutCategory82 As String = VELBENO_Language.ShortcutCategory82
            Dim ShortcutCategory83 As String = VELBENO_Language.ShortcutCategory83
            Dim ShortcutCategory84 As String = VELBENO_Language.ShortcutCategory84
            Dim ShortcutCategory85 As String = VELBENO_Language.ShortcutCategory85
            Dim ShortcutCategory86 As String = VELBENO_Language.ShortcutCategory86
            Dim ShortcutCategory87 As String = VELBENO_Language.ShortcutCategory87
            Dim ShortcutCategory88 As String = VELBENO_Language.ShortcutCategory88
            Dim ShortcutCategory89 As String = VELBENO_Language.ShortcutCategory89
            Dim ShortcutCategory90 As String = VELBENO_Language.ShortcutCategory90
            Dim ShortcutCategory91 As String = VELBENO_Language.ShortcutCategory91
            Dim ShortcutCategory92 As String = VELBENO_Language.ShortcutCategory92
            Dim ShortcutCategory93 As String = VELBENO_Language.ShortcutCategory93
            Dim ShortcutCategory94 As String = VELBENO_Language.ShortcutCategory94
            Dim ShortcutCategory95 As String = VELBENO_Language.ShortcutCategory95
            Dim ShortcutCategory96 As String = VELBENO_Language.ShortcutCategory96
            Dim ShortcutCategory97 As String = VELBENO_Language.ShortcutCategory97
            Dim ShortcutCategory98 As String = VELBENO_Language.ShortcutCategory98
            Dim ShortcutCategory99 As String = VELBENO_Language.ShortcutCategory99
            Dim ShortcutCategory100 As String = VELBENO_Language.ShortcutCategory100
            Dim ShortcutCategory101 As String = VELBENO_Language.ShortcutCategory101
            Dim ShortcutCategory102 As String = VELBENO_Language.ShortcutCategory102
            Dim ShortcutCategory103 As String = VELBENO_Language.ShortcutCategory103
            Dim ShortcutCategory104 As String = VELBENO_Language.ShortcutCategory104
            Dim ShortcutCategory105 As String = VELBENO_Language.ShortcutCategory105
            Dim ShortcutCategory106 As String = VELBENO_Language.ShortcutCategory106
            Dim ShortcutCategory107 As String = VELBENO_Language.ShortcutCategory107
            Dim ShortcutCategory108 As String = VELBENO_Language.ShortcutCategory108
            Dim ShortcutCategory109 As String = VELBENO_Language.ShortcutCategory109
            Dim ShortcutCategory110 As String = VELBENO_Language.ShortcutCategory110
            Dim ShortcutCategory111 As String = VELBENO_Language.ShortcutCategory111
            Dim ShortcutCategory112 As String = VELBENO_Language.ShortcutCategory112
            Dim ShortcutCategory113 As String = VELBENO_Language.ShortcutCategory113
            Dim ShortcutCategory114 As String = VELBENO_Language.ShortcutCategory114
            Dim ShortcutCategory115 As String = VELBENO_Language.ShortcutCategory115
            Dim ShortcutCategory116 As String = VELBENO_Language.ShortcutCategory116
            Dim ShortcutCategory117 As String = VELBENO_Language.ShortcutCategory117
            Dim ShortcutCategory118 As String = VELBENO_Language.ShortcutCategory118
            Dim ShortcutCategory119 As String = VELBENO_Language.ShortcutCategory119
            Dim ShortcutCategory120 As String = VELBENO_Language.ShortcutCategory120
            Dim ShortcutCategory121 As String = VELBENO_Language.ShortcutCategory121
            Dim ShortcutCategory122 As String = VELBENO_Language.ShortcutCategory122
            ' ShortcutCategory123 is the second column of zero-based index 122. The row below it
            ' on screen carries ShortcutCategory178.
            Dim ShortcutCategory123 As String = VELBENO_Language.ShortcutCategory123
            ' ShortcutCategory124 is the second column of zero-based index 125, below the rows for
            ' 178 and 179.
            Dim ShortcutCategory124 As String = VELBENO_Language.ShortcutCategory124
            Dim ShortcutCategory125 As String = VELBENO_Language.ShortcutCategory125
            Dim ShortcutCategory126 As String = VELBENO_Language.ShortcutCategory126
            Dim ShortcutCategory127 As String = VELBENO_Language.ShortcutCategory127
            Dim ShortcutCategory128 As String = VELBENO_Language.ShortcutCategory128
            Dim ShortcutCategory129 As String = VELBENO_Language.ShortcutCategory129
            Dim ShortcutCategory130 As String = VELBENO_Language.ShortcutCategory130
            ' ShortcutCategory131 is the second column of zero-based index 134, below the row for
            ' 181.
            Dim ShortcutCategory131 As String = VELBENO_Language.ShortcutCategory131
            Dim ShortcutCategory132 As String = VELBENO_Language.ShortcutCategory132
            Dim ShortcutCategory133 As String = VELBENO_Language.ShortcutCategory133
            Dim ShortcutCategory134 As String = VELBENO_Language.ShortcutCategory134
            Dim ShortcutCategory135 As String = VELBENO_Language.ShortcutCategory135
            Dim ShortcutCategory136 As String = VELBENO_Language.ShortcutCategory136
            Dim ShortcutCategory137 As String = VELBENO_Language.ShortcutCategory137
            Dim ShortcutCategory138 As String = VELBENO_Language.ShortcutCategory138
            Dim ShortcutCategory139 As String = VELBENO_Language.ShortcutCategory139
            Dim ShortcutCategory140 As String = VELBENO_Language.ShortcutCategory140
            Dim ShortcutCategory141 As String = VELBENO_Language.ShortcutCategory141
            Dim ShortcutCategory142 As String = VELBENO_Language.ShortcutCategory142
            Dim ShortcutCategory143 As String = VELBENO_Language.ShortcutCategory143
            Dim ShortcutCategory144 As String = VELBENO_Language.ShortcutCategory144
            Dim ShortcutCategory145 As String = VELBENO_Language.ShortcutCategory145
            Dim ShortcutCategory146 As String = VELBENO_Language.ShortcutCategory146
            Dim ShortcutCategory147 As String = VELBENO_Language.ShortcutCategory147
            Dim ShortcutCategory148 As String = VELBENO_Language.ShortcutCategory148
            Dim ShortcutCategory149 As String = VELBENO_Language.ShortcutCategory149
            Dim ShortcutCategory150 As String = VELBENO_Language.ShortcutCategory150
            Dim ShortcutCategory151 As String = VELBENO_Language.ShortcutCategory151
            Dim ShortcutCategory152 As String = VELBENO_Language.ShortcutCategory152
            Dim ShortcutCategory153 As String = VELBENO_Language.ShortcutCategory153
            Dim ShortcutCategory154 As String = VELBENO_Language.ShortcutCategory154
            Dim ShortcutCategory155 As String = VELBENO_Language.ShortcutCategory155
            Dim ShortcutCategory156 As String = VELBENO_Language.ShortcutCategory156
            Dim ShortcutCategory157 As String = VELBENO_Language.ShortcutCategory157
            Dim ShortcutCategory158 As String = VELBENO_Language.ShortcutCategory158
            Dim ShortcutCategory159 As String = VELBENO_Language.ShortcutCategory159
            Dim ShortcutCategory160 As String = VELBENO_Language.ShortcutCategory160
            Dim ShortcutCategory161 As String = VELBENO_Language.ShortcutCategory161
            Dim ShortcutCategory162 As String = VELBENO_Language.ShortcutCategory162
            Dim ShortcutCategory163 As String = VELBENO_Language.ShortcutCategory163
            Dim ShortcutCategory164 As String = VELBENO_Language.ShortcutCategory164
            Dim ShortcutCategory165 As String = VELBENO_Language.ShortcutCategory165
            Dim ShortcutCategory166 As String = VELBENO_Language.ShortcutCategory166
            Dim ShortcutCategory167 As String = VELBENO_Language.ShortcutCategory167
            Dim ShortcutCategory168 As String = VELBENO_Language.ShortcutCategory168
            Dim ShortcutCategory169 As String = VELBENO_Language.ShortcutCategory169
            Dim ShortcutCategory170 As String = VELBENO_Language.ShortcutCategory170
            Dim ShortcutCategory171 As String = VELBENO_Language.ShortcutCategory171
            ' ShortcutCategory172 is the second column of zero-based index 176, below the row for
            ' 182.
            Dim ShortcutCategory172 As String = VELBENO_Language.ShortcutCategory172
            Dim ShortcutCategory173 As String = VELBENO_Language.ShortcutCategory173
            Dim ShortcutCategory174 As String = VELBENO_Language.ShortcutCategory174
            Dim ShortcutCategory175 As String = VELBENO_Language.ShortcutCategory175
            Dim ShortcutCategory176 As String = VELBENO_Language.ShortcutCategory176
            Dim ShortcutCategory177 As String = VELBENO_Language.ShortcutCategory177
            ' ShortcutCategory178 goes into zero-based index 123, and ShortcutCategory179 into
            ' index 124.
            Dim ShortcutCategory178 As String = VELBENO_Language.ShortcutCategory178
            Dim ShortcutCategory179 As String = VELBENO_Language.ShortcutCategory179
            ' ShortcutCategory180 goes into zero-based index 132, and ShortcutCategory181 into
            ' index 133.
            Dim ShortcutCategory180 As String = VELBENO_Language.ShortcutCategory180
            Dim ShortcutCategory181 As String = VELBENO_Language.ShortcutCategory181
            ' ShortcutCategory182 goes into zero-based index 175. After this read, all four
            ' sources for every number (key text, flag, name and category) are held in locals.
            Dim ShortcutCategory182 As String = VELBENO_Language.ShortcutCategory182

            ' Each call builds fresh ListViewItem objects. The rows cleared above are replaced
            ' rather than updated.
            Dim LvShortcut1 As New ListViewItem
            ' Each LvShortcutN starts empty and is filled by the blocks below. Until it is added
            ' at the end it belongs to no ListView, so nothing built here is visible yet.
            Dim LvShortcut2 As New ListViewItem
            Dim LvShortcut3 As New ListViewItem
            Dim LvShortcut4 As New ListViewItem
            Dim LvShortcut5 As New ListViewItem
            Dim LvShortcut6 As New ListViewItem
            Dim LvShortcut7 As New ListViewItem
            Dim LvShortcut8 As New ListViewItem
            Dim LvShortcut9 As New ListViewItem
            Dim LvShortcut10 As New ListViewItem
            Dim LvShortcut11 As New ListViewItem
            Dim LvShortcut12 As New ListViewItem
            Dim LvShortcut13 As New ListViewItem
            Dim LvShortcut14 As New ListViewItem
            Dim LvShortcut15 As New ListViewItem
            Dim LvShortcut16 As New ListViewItem
            Dim LvShortcut17 As New ListViewItem
            Dim LvShortcut18 As New ListViewItem
            Dim LvShortcut19 As New ListViewItem
            Dim LvShortcut20 As New ListViewItem
            Dim LvShortcut21 As New ListViewItem
            Dim LvShortcut22 As New ListViewItem
            Dim LvShortcut23 As New ListViewItem
            Dim LvShortcut24 As New ListViewItem
            Dim LvShortcut25 As New ListViewItem
            Dim LvShortcut26 As New ListViewItem
            Dim LvShortcut27 As New ListViewItem
            Dim LvShortcut28 As New ListViewItem
            Dim LvShortcut29 As New ListViewItem
            Dim LvShortcut30 As New ListViewItem
            Dim LvShortcut31 As New ListViewItem
            Dim LvShortcut32 As New ListViewItem
            Dim LvShortcut33 As New ListViewItem
            Dim LvShortcut34 As New ListViewItem
            Dim LvShortcut35 As New ListViewItem
            Dim LvShortcut36 As New ListViewItem
            Dim LvShortcut37 As New ListViewItem
            Dim LvShortcut38 As New ListViewItem
            Dim LvShortcut39 As New ListViewItem
            Dim LvShortcut40 As New ListViewItem
            Dim LvShortcut41 As New ListViewItem
            Dim LvShortcut42 As New ListViewItem
            Dim LvShortcut43 As New ListViewItem
            Dim LvShortcut44 As New ListViewItem
            Dim LvShortcut45 As New ListViewItem
            Dim LvShortcut46 As New ListViewItem
            Dim LvShortcut47 As New ListViewItem
            Dim LvShortcut48 As New ListViewItem
            Dim LvShortcut49 As New ListViewItem
            Dim LvShortcut50 As New ListViewItem
            Dim LvShortcut51 As New ListViewItem
            Dim LvShortcut52 As New ListViewItem
            Dim LvShortcut53 As New ListViewItem
            Dim LvShortcut54 As New ListViewItem
            Dim LvShortcut55 As New ListViewItem
            Dim LvShortcut56 As New ListViewItem
            Dim LvShortcut57 As New ListViewItem
            Dim LvShortcut58 As New ListViewItem
            Dim LvShortcut59 As New ListViewItem
            Dim LvShortcut60 As New ListViewItem
            Dim LvShortcut61 As New ListViewItem
            Dim LvShortcut62 As New ListViewItem
            Dim LvShortcut63 As New ListViewItem
            Dim LvShortcut64 As New ListViewItem
            Dim LvShortcut65 As New ListViewItem
            Dim LvShortcut66 As New ListViewItem
            Dim LvShortcut67 As New ListViewItem
            Dim LvShortcut68 As New ListViewItem
            Dim LvShortcut69 As New ListViewItem
            Dim LvShortcut70 As New ListViewItem
            Dim LvShortcut71 As New ListViewItem
            Dim LvShortcut72 As New ListViewItem
            Dim LvShortcut73 As New ListViewItem
            Dim LvShortcut74 As New ListViewItem
            Dim LvShortcut75 As New ListViewItem
            Dim LvShortcut76 As New ListViewItem
            Dim LvShortcut77 As New ListViewItem
            Dim LvShortcut78 As New ListViewItem
            Dim LvShortcut79 As New ListViewItem
            Dim LvShortcut80 As New ListViewItem
            Dim LvShortcut81 As New ListViewItem
            Dim LvShortcut82 As New ListViewItem
            Dim LvShortcut83 As New ListViewItem
            Dim LvShortcut84 As New ListViewItem
            Dim LvShortcut85 As New ListViewItem
            Dim LvShortcut86 As New ListViewItem
            Dim LvShortcut87 As New ListViewItem
            Dim LvShortcut88 As New ListViewItem
            Dim LvShortcut89 As New ListViewItem
            Dim LvShortcut90 As New ListViewItem
            Dim LvShortcut91 As New ListViewItem
            Dim LvShortcut92 As New ListViewItem
            Dim LvShortcut93 As New ListViewItem
            Dim LvShortcut94 As New ListViewItem
            Dim LvShortcut95 As New ListViewItem
            Dim LvShortcut96 As New ListViewItem
            Dim LvShortcut97 As New ListViewItem
            Dim LvShortcut98 As New ListViewItem
            Dim LvShortcut99 As New ListViewItem
            ' LvShortcut100 becomes the 100th row added and sits at zero-based index 99.
            Dim LvShortcut100 As New ListViewItem
            Dim LvShortcut101 As New ListViewItem
            Dim LvShortcut102 As New ListViewItem
            Dim LvShortcut103 As New ListViewItem
            Dim LvShortcut104 As New ListViewItem
            Dim LvShortcut105 As New ListViewItem
            Dim LvShortcut106 As New ListViewItem
            Dim LvShortcut107 As New ListViewItem
            Dim LvShortcut108 As New ListViewItem
            Dim LvShortcut109 As New ListViewItem
            Dim LvShortcut110 As New ListViewItem
            Dim LvShortcut111 As New ListViewItem
            Dim LvShortcut112 As New ListViewItem
            Dim LvShortcut113 As New ListViewItem
            Dim LvShortcut114 As New ListViewItem
            Dim LvShortcut115 As New ListViewItem
            Dim LvShortcut116 As New ListViewItem
            Dim LvShortcut117 As New ListViewItem
            Dim LvShortcut118 As New ListViewItem
            Dim LvShortcut119 As New ListViewItem
            Dim LvShortcut120 As New ListViewItem
            Dim LvShortcut121 As New ListViewItem
            Dim LvShortcut122 As New ListViewItem
            ' LvShortcut123 is the last item added at the position of its number, and it gets
            ' zero-based index 122.
            Dim LvShortcut123 As New ListViewItem
            ' LvShortcut124 is added 126th, after LvShortcut179, and gets zero-based index 125.
            Dim LvShortcut124 As New ListViewItem
            Dim LvShortcut125 As New ListViewItem
            Dim LvShortcut126 As New ListViewItem
            Dim LvShortcut127 As New ListViewItem
            Dim LvShortcut128 As New ListViewItem
            Dim LvShortcut129 As New ListViewItem
            Dim LvShortcut130 As New ListViewItem
            Dim LvShortcut131 As New ListViewItem
            Dim LvShortcut132 As New ListViewItem
            Dim LvShortcut133 As New ListViewItem
            Dim LvShortcut134 As New ListViewItem
            Dim LvShortcut135 As New ListViewItem
            Dim LvShortcut136 As New ListViewItem
            Dim LvShortcut137 As New ListViewItem
            Dim LvShortcut138 As New ListViewItem
            Dim LvShortcut139 As New ListViewItem
            Dim LvShortcut140 As New ListViewItem
            Dim LvShortcut141 As New ListViewItem
            Dim LvShortcut142 As New ListViewItem
            Dim LvShortcut143 As New ListViewItem
            Dim LvShortcut144 As New ListViewItem
            Dim LvShortcut145 As New ListViewItem
            Dim LvShortcut146 As New ListViewItem
            Dim LvShortcut147 As New ListViewItem
            Dim LvShortcut148 As New ListViewItem
            Dim LvShortcut149 As New ListViewItem
            Dim LvShortcut150 As New ListViewItem
            Dim LvShortcut151 As New ListViewItem
            Dim LvShortcut152 As New ListViewItem
            Dim LvShortcut153 As New ListViewItem
            Dim LvShortcut154 As New ListViewItem
            Dim LvShortcut155 As New ListViewItem
            Dim LvShortcut156 As New ListViewItem
            Dim LvShortcut157 As New ListViewItem
            Dim LvShortcut158 As New ListViewItem
            Dim LvShortcut159 As New ListViewItem
            Dim LvShortcut160 As New ListViewItem
            Dim LvShortcut161 As New ListViewItem
            Dim LvShortcut162 As New ListViewItem
            Dim LvShortcut163 As New ListViewItem
            Dim LvShortcut164 As New ListViewItem
            Dim LvShortcut165 As New ListViewItem
            Dim LvShortcut166 As New ListViewItem
            Dim LvShortcut167 As New ListViewItem
            Dim LvShortcut168 As New ListViewItem
            Dim LvShortcut169 As New ListViewItem
            Dim LvShortcut170 As New ListViewItem
            Dim LvShortcut171 As New ListViewItem
            Dim LvShortcut172 As New ListViewItem
            Dim LvShortcut173 As New ListViewItem
            Dim LvShortcut174 As New ListViewItem
            Dim LvShortcut175 As New ListViewItem
            Dim LvShortcut176 As New ListViewItem
            Dim LvShortcut177 As New ListViewItem
            ' LvShortcut178 is created after LvShortcut177 but added long before it, as the 124th
            ' row at zero-based index 123.
            Dim LvShortcut178 As New ListViewItem
            Dim LvShortcut179 As New ListViewItem
            Dim LvShortcut180 As New ListViewItem
            Dim LvShortcut181 As New ListViewItem
            ' LvShortcut182 is the last item created here and is added as the 176th row, at
            ' zero-based index 175. When the method returns these locals are gone, and
            ' LvShortcuts.Items holds the only references to the rows.
            Dim LvShortcut182 As New ListViewItem

            ' Text is column 0 of the row and holds the localized shortcut name.
            LvShortcut1.Text = ShortcutName1
            ' Setting Text on a new ListViewItem fills its subitem 0. That is why the two
            ' SubItems.Add blocks below land at indexes 1 and 2, not 0 and 1.
            LvShortcut2.Text = ShortcutName2
            LvShortcut3.Text = ShortcutName3
            LvShortcut4.Text = ShortcutName4
            LvShortcut5.Text = ShortcutName5
            LvShortcut6.Text = ShortcutName6
            LvShortcut7.Text = ShortcutName7
            LvShortcut8.Text = ShortcutName8
            LvShortcut9.Text = ShortcutName9
            LvShortcut10.Text = ShortcutName10
            LvShortcut11.Text = ShortcutName11
            LvShortcut12.Text = ShortcutName12
            LvShortcut13.Text = ShortcutName13
            LvShortcut14.Text = ShortcutName14
            LvShortcut15.Text = ShortcutName15
            LvShortcut16.Text = ShortcutName16
            LvShortcut17.Text = ShortcutName17
            LvShortcut18.Text = ShortcutName18
            LvShortcut19.Text = ShortcutName19
            LvShortcut20.Text = ShortcutName20
            LvShortcut21.Text = ShortcutName21
            LvShortcut22.Text = ShortcutName22
            LvShortcut23.Text = ShortcutName23
            LvShortcut24.Text = ShortcutName24
            LvShortcut25.Text = ShortcutName25
            LvShortcut26.Text = ShortcutName26
            LvShortcut27.Text = ShortcutName27
            LvShortcut28.Text = ShortcutName28
            LvShortcut29.Text = ShortcutName29
            LvShortcut30.Text = ShortcutName30
            LvShortcut31.Text = ShortcutName31
            LvShortcut32.Text = ShortcutName32
            LvShortcut33.Text = ShortcutName33
            LvShortcut34.Text = ShortcutName34
            LvShortcut35.Text = ShortcutName35
            LvShortcut36.Text = ShortcutName36
            LvShortcut37.Text = ShortcutName37
            LvShortcut38.Text = ShortcutName38
            LvShortcut39.Text = ShortcutName39
            LvShortcut40.Text = ShortcutName40
            LvShortcut41.Text = ShortcutName41
            LvShortcut42.Text = ShortcutName42
            LvShortcut43.Text = ShortcutName43
            LvShortcut44.Text = ShortcutName44
            LvShortcut45.Text = ShortcutName45
            LvShortcut46.Text = ShortcutName46
            LvShortcut47.Text = ShortcutName47
            LvShortcut48.Text = ShortcutName48
            LvShortcut49.Text = ShortcutName49
            ' LvShortcut50.Text is the first column of zero-based index 49.
            LvShortcut50.Text = ShortcutName50
            LvShortcut51.Text = ShortcutName51
            LvShortcut52.Text = ShortcutName52
            LvShortcut53.Text = ShortcutName53
            LvShortcut54.Text = ShortcutName54
            LvShortcut55.Text = ShortcutName55
            LvShortcut56.Text = ShortcutName56
            LvShortcut57.Text = ShortcutName57
            LvShortcut58.Text = ShortcutName58
            LvShortcut59.Text = ShortcutName59
            LvShortcut60.Text = ShortcutName60
            LvShortcut61.Text = ShortcutName61
            LvShortcut62.Text = ShortcutName62
            LvShortcut63.Text = ShortcutName63
            LvShortcut64.Text = ShortcutName64
            LvShortcut65.Text = ShortcutName65
            LvShortcut66.Text = ShortcutName66
            LvShortcut67.Text = ShortcutName67
            LvShortcut68.Text = ShortcutName68
            LvShortcut69.Text = ShortcutName69
            LvShortcut70.Text = ShortcutName70
            LvShortcut71.Text = ShortcutName71
            LvShortcut72.Text = ShortcutName72
            LvShortcut73.Text = ShortcutName73
            LvShortcut74.Text = ShortcutName74
            LvShortcut75.Text = ShortcutName75
            LvShortcut76.Text = ShortcutName76
            LvShortcut77.Text = ShortcutName77
            LvShortcut78.Text = ShortcutName78
            LvShortcut79.Text = ShortcutName79
            LvShortcut80.Text = ShortcutName80
            LvShortcut81.Text = ShortcutName81
            LvShortcut82.Text = ShortcutName82
            LvShortcut83.Text = ShortcutName83
            LvShortcut84.Text = ShortcutName84
            LvShortcut85.Text = ShortcutName85
            LvShortcut86.Text = ShortcutName86
            LvShortcut87.Text = ShortcutName87
            LvShortcut88.Text = ShortcutName88
            LvShortcut89.Text = ShortcutName89
            LvShortcut90.Text = ShortcutName90
            LvShortcut91.Text = ShortcutName91
            LvShortcut92.Text = ShortcutName92
            LvShortcut93.Text = ShortcutName93
            LvShortcut94.Text = ShortcutName94
            LvShortcut95.Text = ShortcutName95
            LvShortcut96.Text = ShortcutName96
            LvShortcut97.Text = ShortcutName97
            LvShortcut98.Text = ShortcutName98
            LvShortcut99.Text = ShortcutName99
            LvShortcut100.Text = ShortcutName100
            LvShortcut101.Text = ShortcutName101
            LvShortcut102.Text = ShortcutName102
            LvShortcut103.Text = ShortcutName103
            LvShortcut104.Text = ShortcutName104
            LvShortcut105.Text = ShortcutName105
            LvShortcut106.Text = ShortcutName106
            LvShortcut107.Text = ShortcutName107
            LvShortcut108.Text = ShortcutName108
            LvShortcut109.Text = ShortcutName109
            LvShortcut110.Text = ShortcutName110
            LvShortcut111.Text = ShortcutName111
            LvShortcut112.Text = ShortcutName112
            LvShortcut113.Text = ShortcutName113
            LvShortcut114.Text = ShortcutName114
            LvShortcut115.Text = ShortcutName115
            LvShortcut116.Text = ShortcutName116
            LvShortcut117.Text = ShortcutName117
            LvShortcut118.Text = ShortcutName118
            LvShortcut119.Text = ShortcutName119
            LvShortcut120.Text = ShortcutName120
            LvShortcut121.Text = ShortcutName121
            LvShortcut122.Text = ShortcutName122
            ' LvShortcut123.Text is the first column at zero-based index 122.
            LvShortcut123.Text = ShortcutName123
            ' LvShortcut124.Text is the first column at zero-based index 125, not 123.
            LvShortcut124.Text = ShortcutName124
            LvShortcut125.Text = ShortcutName125
            LvShortcut126.Text = ShortcutName126
            LvShortcut127.Text = ShortcutName127
            LvShortcut128.Text = ShortcutName128
            LvShortcut129.Text = ShortcutName129
            LvShortcut130.Text = ShortcutName130
            LvShortcut131.Text = ShortcutName131
            LvShortcut132.Text = ShortcutName132
            LvShortcut133.Text = ShortcutName133
            LvShortcut134.Text = ShortcutName134
            LvShortcut135.Text = ShortcutName135
            LvShortcut136.Text = ShortcutName136
            LvShortcut137.Text = ShortcutName137
            LvShortcut138.Text = ShortcutName138
            LvShortcut139.Text = ShortcutName139
            LvShortcut140.Text = ShortcutName140
            LvShortcut141.Text = ShortcutName141
            LvShortcut142.Text = ShortcutName142
            LvShortcut143.Text = ShortcutName143
            LvShortcut144.Text = ShortcutName144
            LvShortcut145.Text = ShortcutName145
            LvShortcut146.Text = ShortcutName146
            LvShortcut147.Text = ShortcutName147
            LvShortcut148.Text = ShortcutName148
            LvShortcut149.Text = ShortcutName149
            LvShortcut150.Text = ShortcutName150
            LvShortcut151.Text = ShortcutName151
            LvShortcut152.Text = ShortcutName152
            LvShortcut153.Text = ShortcutName153
            LvShortcut154.Text = ShortcutName154
            LvShortcut155.Text = ShortcutName155
            LvShortcut156.Text = ShortcutName156
            LvShortcut157.Text = ShortcutName157
            LvShortcut158.Text = ShortcutName158
            LvShortcut159.Text = ShortcutName159
            LvShortcut160.Text = ShortcutName160
            LvShortcut161.Text = ShortcutName161
            LvShortcut162.Text = ShortcutName162
            LvShortcut163.Text = ShortcutName163
            LvShortcut164.Text = ShortcutName164
            LvShortcut165.Text = ShortcutName165
            LvShortcut166.Text = ShortcutName166
            LvShortcut167.Text = ShortcutName167
            LvShortcut168.Text = ShortcutName168
            LvShortcut169.Text = ShortcutName169
            LvShortcut170.Text = ShortcutName170
            LvShortcut171.Text = ShortcutName171
            LvShortcut172.Text = ShortcutName172
            LvShortcut173.Text = ShortcutName173
            LvShortcut174.Text = ShortcutName174
            LvShortcut175.Text = ShortcutName175
            LvShortcut176.Text = ShortcutName176
            LvShortcut177.Text = ShortcutName177
            ' LvShortcut178.Text is the first column at zero-based index 123, so reading
            ' Items(123).Text after the load returns ShortcutName178.
            LvShortcut178.Text = ShortcutName178
            LvShortcut179.Text = ShortcutName179
            ' LvShortcut180.Text sits at zero-based index 132, so Items(132).Text returns
            ' ShortcutName180.
            LvShortcut180.Text = ShortcutName180
            LvShortcut181.Text = ShortcutName181
            ' LvShortcut182.Text sits at zero-based index 175, so Items(175).Text returns
            ' ShortcutName182, not ShortcutName176.
            LvShortcut182.Text = ShortcutName182

            ' The category must be the first subitem added and the key text the second. A new
            ' ListViewItem already holds its Text as subitem 0, so the category becomes
            ' SubItems(1) and the key combination SubItems(2). Swapping this block with the next
            ' one swaps the two columns.
            LvShortcut1.SubItems.Add(ShortcutCategory1)
            ' After this call LvShortcut2.SubItems.Count is 2: the name at index 0 and the
            ' category at index 1. Each item gets exactly one category Add, so all 182 items have
            ' a count of 2 when this block ends.
            LvShortcut2.SubItems.Add(ShortcutCategory2)
            LvShortcut3.SubItems.Add(ShortcutCategory3)
            LvShortcut4.SubItems.Add(ShortcutCategory4)
            LvShortcut5.SubItems.Add(ShortcutCategory5)
            LvShortcut6.SubItems.Add(ShortcutCategory6)
            LvShortcut7.SubItems.Add(ShortcutCategory7)
            LvShortcut8.SubItems.Add(ShortcutCategory8)
            LvShortcut9.SubItems.Add(ShortcutCategory9)
            LvShortcut10.SubItems.Add(ShortcutCategory10)
            LvShortcut11.SubItems.Add(ShortcutCategory11)
            LvShortcut12.SubItems.Add(ShortcutCategory12)
            LvShortcut13.SubItems.Add(ShortcutCategory13)
            LvShortcut14.SubItems.Add(ShortcutCategory14)
            LvShortcut15.SubItems.Add(ShortcutCategory15)
            LvShortcut16.SubItems.Add(ShortcutCategory16)
            LvShortcut17.SubItems.Add(ShortcutCategory17)
            LvShortcut18.SubItems.Add(ShortcutCategory18)
            LvShortcut19.SubItems.Add(ShortcutCategory19)
            LvShortcut20.SubItems.Add(ShortcutCategory20)
            LvShortcut21.SubItems.Add(ShortcutCategory21)
            LvShortcut22.SubItems.Add(ShortcutCategory22)
            LvShortcut23.SubItems.Add(ShortcutCategory23)
            LvShortcut24.SubItems.Add(ShortcutCategory24)
            LvShortcut25.SubItems.Add(ShortcutCategory25)
            LvShortcut26.SubItems.Add(ShortcutCategory26)
            LvShortcut27.SubItems.Add(ShortcutCategory27)
            LvShortcut28.SubItems.Add(ShortcutCategory28)
            LvShortcut29.SubItems.Add(ShortcutCategory29)
            LvShortcut30.SubItems.Add(ShortcutCategory30)
            LvShortcut31.SubItems.Add(ShortcutCategory31)
            LvShortcut32.SubItems.Add(ShortcutCategory32)
            LvShortcut33.SubItems.Add(ShortcutCategory33)
            LvShortcut34.SubItems.Add(ShortcutCategory34)
            LvShortcut35.SubItems.Add(ShortcutCategory35)
            LvShortcut36.SubItems.Add(ShortcutCategory36)
            LvShortcut37.SubItems.Add(ShortcutCategory37)
            LvShortcut38.SubItems.Add(ShortcutCategory38)
            LvShortcut39.SubItems.Add(ShortcutCategory39)
            LvShortcut40.SubItems.Add(ShortcutCategory40)
            LvShortcut41.SubItems.Add(ShortcutCategory41)
            LvShortcut42.SubItems.Add(ShortcutCategory42)
            LvShortcut43.SubItems.Add(ShortcutCategory43)
            LvShortcut44.SubItems.Add(ShortcutCategory44)
            LvShortcut45.SubItems.Add(ShortcutCategory45)
            LvShortcut46.SubItems.Add(ShortcutCategory46)
            LvShortcut47.SubItems.Add(ShortcutCategory47)
            LvShortcut48.SubItems.Add(ShortcutCategory48)
            LvShortcut49.SubItems.Add(ShortcutCategory49)
            LvShortcut50.SubItems.Add(ShortcutCategory50)
            LvShortcut51.SubItems.Add(ShortcutCategory51)
            LvShortcut52.SubItems.Add(ShortcutCategory52)
            LvShortcut53.SubItems.Add(ShortcutCategory53)
            LvShortcut54.SubItems.Add(ShortcutCategory54)
            LvShortcut55.SubItems.Add(ShortcutCategory55)
            LvShortcut56.SubItems.Add(ShortcutCategory56)
            LvShortcut57.SubItems.Add(ShortcutCategory57)
            LvShortcut58.SubItems.Add(ShortcutCategory58)
            LvShortcut59.SubItems.Add(ShortcutCategory59)
            LvShortcut60.SubItems.Add(ShortcutCategory60)
            LvShortcut61.SubItems.Add(ShortcutCategory61)
            LvShortcut62.SubItems.Add(ShortcutCategory62)
            LvShortcut63.SubItems.Add(ShortcutCategory63)
            LvShortcut64.SubItems.Add(ShortcutCategory64)
            LvShortcut65.SubItems.Add(ShortcutCategory65)
            LvShortcut66.SubItems.Add(ShortcutCategory66)
            LvShortcut67.SubItems.Add(ShortcutCategory67)
            LvShortcut68.SubItems.Add(ShortcutCategory68)
            LvShortcut69.SubItems.Add(ShortcutCategory69)
            LvShortcut70.SubItems.Add(ShortcutCategory70)
            LvShortcut71.SubItems.Add(ShortcutCategory71)
            LvShortcut72.SubItems.Add(ShortcutCategory72)
            LvShortcut73.SubItems.Add(ShortcutCategory73)
            LvShortcut74.SubItems.Add(ShortcutCategory74)
            LvShortcut75.SubItems.Add(ShortcutCategory75)
            LvShortcut76.SubItems.Add(ShortcutCategory76)
            LvShortcut77.SubItems.Add(ShortcutCategory77)
            LvShortcut78.SubItems.Add(ShortcutCategory78)
            LvShortcut79.SubItems.Add(ShortcutCategory79)
            LvShortcut80.SubItems.Add(ShortcutCategory80)
            LvShortcut81.SubItems.Add(ShortcutCategory81)
            LvShortcut82.SubItems.Add(ShortcutCategory82)
            LvShortcut83.SubItems.Add(ShortcutCategory83)
            LvShortcut84.SubItems.Add(ShortcutCategory84)
            LvShortcut85.SubItems.Add(ShortcutCategory85)
            LvShortcut86.SubItems.Add(ShortcutCategory86)
            LvShortcut87.SubItems.Add(ShortcutCategory87)
            LvShortcut88.SubItems.Add(ShortcutCategory88)
            LvShortcut89.SubItems.Add(ShortcutCategory89)
            LvShortcut90.SubItems.Add(ShortcutCategory90)
            LvShortcut91.SubItems.Add(ShortcutCategory91)
            LvShortcut92.SubItems.Add(ShortcutCategory92)
            LvShortcut93.SubItems.Add(ShortcutCategory93)
            LvShortcut94.SubItems.Add(ShortcutCategory94)
            LvShortcut95.SubItems.Add(ShortcutCategory95)
            LvShortcut96.SubItems.Add(ShortcutCategory96)
            LvShortcut97.SubItems.Add(ShortcutCategory97)
            LvShortcut98.SubItems.Add(ShortcutCategory98)
            LvShortcut99.SubItems.Add(ShortcutCategory99)
            LvShortcut100.SubItems.Add(ShortcutCategory100)
            LvShortcut101.SubItems.Add(ShortcutCategory101)
            LvShortcut102.SubItems.Add(ShortcutCategory102)
            LvShortcut103.SubItems.Add(ShortcutCategory103)
            LvShortcut104.SubItems.Add(ShortcutCategory104)
            LvShortcut105.SubItems.Add(ShortcutCategory105)
            LvShortcut106.SubItems.Add(ShortcutCategory106)
            LvShortcut107.SubItems.Add(ShortcutCategory107)
            LvShortcut108.SubItems.Add(ShortcutCategory108)
            LvShortcut109.SubItems.Add(ShortcutCategory109)
            LvShortcut110.SubItems.Add(ShortcutCategory110)
            LvShortcut111.SubItems.Add(ShortcutCategory111)
            LvShortcut112.SubItems.Add(ShortcutCategory112)
            LvShortcut113.SubItems.Add(ShortcutCategory113)
            LvShortcut114.SubItems.Add(ShortcutCategory114)
            LvShortcut115.SubItems.Add(ShortcutCategory115)
            LvShortcut116.SubItems.Add(ShortcutCategory116)
            LvShortcut117.SubItems.Add(ShortcutCategory117)
            LvShortcut118.SubItems.Add(ShortcutCategory118)
            LvShortcut119.SubItems.Add(ShortcutCategory119)
            LvShortcut120.SubItems.Add(ShortcutCategory120)
            LvShortcut121.SubItems.Add(ShortcutCategory121)
            LvShortcut122.SubItems.Add(ShortcutCategory122)
            ' The category of LvShortcut123 becomes Items(122).SubItems(1) once the rows are
            ' added.
            LvShortcut123.SubItems.Add(ShortcutCategory123)
            LvShortcut124.SubItems.Add(ShortcutCategory124)
            LvShortcut125.SubItems.Add(ShortcutCategory125)
            LvShortcut126.SubItems.Add(ShortcutCategory126)
            LvShortcut127.SubItems.Add(ShortcutCategory127)
            LvShortcut128.SubItems.Add(ShortcutCategory128)
            LvShortcut129.SubItems.Add(ShortcutCategory129)
            LvShortcut130.SubItems.Add(ShortcutCategory130)
            ' The category of LvShortcut131 becomes Items(134).SubItems(1).
            LvShortcut131.SubItems.Add(ShortcutCategory131)
            LvShortcut132.SubItems.Add(ShortcutCategory132)
            LvShortcut133.SubItems.Add(ShortcutCategory133)
            LvShortcut134.SubItems.Add(ShortcutCategory134)
            LvShortcut135.SubItems.Add(ShortcutCategory135)
            LvShortcut136.SubItems.Add(ShortcutCategory136)
            LvShortcut137.SubItems.Add(ShortcutCategory137)
            LvShortcut138.SubItems.Add(ShortcutCategory138)
            LvShortcut139.SubItems.Add(ShortcutCategory139)
            LvShortcut140.SubItems.Add(ShortcutCategory140)
            LvShortcut141.SubItems.Add(ShortcutCategory141)
            LvShortcut142.SubItems.Add(ShortcutCategory142)
            LvShortcut143.SubItems.Add(ShortcutCategory143)
            LvShortcut144.SubItems.Add(ShortcutCategory144)
            LvShortcut145.SubItems.Add(ShortcutCategory145)
            LvShortcut146.SubItems.Add(ShortcutCategory146)
            LvShortcut147.SubItems.Add(ShortcutCategory147)
            LvShortcut148.SubItems.Add(ShortcutCategory148)
            LvShortcut149.SubItems.Add(ShortcutCategory149)
            LvShortcut150.SubItems.Add(ShortcutCategory150)
            LvShortcut151.SubItems.Add(ShortcutCategory151)
            LvShortcut152.SubItems.Add(ShortcutCategory152)
            LvShortcut153.SubItems.Add(ShortcutCategory153)
            LvShortcut154.SubItems.Add(ShortcutCategory154)
            LvShortcut155.SubItems.Add(ShortcutCategory155)
            LvShortcut156.SubItems.Add(ShortcutCategory156)
            LvShortcut157.SubItems.Add(ShortcutCategory157)
            LvShortcut158.SubItems.Add(ShortcutCategory158)
            LvShortcut159.SubItems.Add(ShortcutCategory159)
            LvShortcut160.SubItems.Add(ShortcutCategory160)
            LvShortcut161.SubItems.Add(ShortcutCategory161)
            LvShortcut162.SubItems.Add(ShortcutCategory162)
            LvShortcut163.SubItems.Add(ShortcutCategory163)
            LvShortcut164.SubItems.Add(ShortcutCategory164)
            LvShortcut165.SubItems.Add(ShortcutCategory165)
            LvShortcut166.SubItems.Add(ShortcutCategory166)
            LvShortcut167.SubItems.Add(ShortcutCategory167)
            LvShortcut168.SubItems.Add(ShortcutCategory168)
            LvShortcut169.SubItems.Add(ShortcutCategory169)
            LvShortcut170.SubItems.Add(ShortcutCategory170)
            LvShortcut171.SubItems.Add(ShortcutCategory171)
            LvShortcut172.SubItems.Add(ShortcutCategory172)
            LvShortcut173.SubItems.Add(ShortcutCategory173)
            LvShortcut174.SubItems.Add(ShortcutCategory174)
            LvShortcut175.SubItems.Add(ShortcutCategory175)
            LvShortcut176.SubItems.Add(ShortcutCategory176)
            LvShortcut177.SubItems.Add(ShortcutCategory177)
            ' The category of LvShortcut178 becomes Items(123).SubItems(1).
            LvShortcut178.SubItems.Add(ShortcutCategory178)
            LvShortcut179.SubItems.Add(ShortcutCategory179)
            LvShortcut180.SubItems.Add(ShortcutCategory180)
            ' The category of LvShortcut181 becomes Items(133).SubItems(1).
            LvShortcut181.SubItems.Add(ShortcutCategory181)
            ' The category of LvShortcut182 becomes Items(175).SubItems(1). A second category Add
            ' for any item would push its key text to SubItems(3).
            LvShortcut182.SubItems.Add(ShortcutCategory182)

            ' This is added after the category, so the translated key text is SubItems(2) in every
            ' row.
            LvShortcut1.SubItems.Add(Shortcut1)
            ' After this call LvShortcut2.SubItems.Count is 3. The same holds for every item,
            ' because each gets one category Add and one key Add. Code that reads the key text
            ' back takes it from SubItems(2) of the row.
            LvShortcut2.SubItems.Add(Shortcut2)
            LvShortcut3.SubItems.Add(Shortcut3)
            LvShortcut4.SubItems.Add(Shortcut4)
            LvShortcut5.SubItems.Add(Shortcut5)
            LvShortcut6.SubItems.Add(Shortcut6)
            LvShortcut7.SubItems.Add(Shortcut7)
            LvShortcut8.SubItems.Add(Shortcut8)
            LvShortcut9.SubItems.Add(Shortcut9)
            LvShortcut10.SubItems.Add(Shortcut10)
            LvShortcut11.SubItems.Add(Shortcut11)
            LvShortcut12.SubItems.Add(Shortcut12)
            LvShortcut13.SubItems.Add(Shortcut13)
            LvShortcut14.SubItems.Add(Shortcut14)
            LvShortcut15.SubItems.Add(Shortcut15)
            LvShortcut16.SubItems.Add(Shortcut16)
            LvShortcut17.SubItems.Add(Shortcut17)
            LvShortcut18.SubItems.Add(Shortcut18)
            LvShortcut19.SubItems.Add(Shortcut19)
            LvShortcut20.SubItems.Add(Shortcut20)
            LvShortcut21.SubItems.Add(Shortcut21)
            LvShortcut22.SubItems.Add(Shortcut22)
            LvShortcut23.SubItems.Add(Shortcut23)
            LvShortcut24.SubItems.Add(Shortcut24)
            LvShortcut25.SubItems.Add(Shortcut25)
            LvShortcut26.SubItems.Add(Shortcut26)
            LvShortcut27.SubItems.Add(Shortcut27)
            LvShortcut28.SubItems.Add(Shortcut28)
            LvShortcut29.SubItems.Add(Shortcut29)
            LvShortcut30.SubItems.Add(Shortcut30)
            LvShortcut31.SubItems.Add(Shortcut31)
            LvShortcut32.SubItems.Add(Shortcut32)
            LvShortcut33.SubItems.Add(Shortcut33)
            LvShortcut34.SubItems.Add(Shortcut34)
            LvShortcut35.SubItems.Add(Shortcut35)
            LvShortcut36.SubItems.Add(Shortcut36)
            LvShortcut37.SubItems.Add(Shortcut37)
            LvShortcut38.SubItems.Add(Shortcut38)
            LvShortcut39.SubItems.Add(Shortcut39)
            LvShortcut40.SubItems.Add(Shortcut40)
            LvShortcut41.SubItems.Add(Shortcut41)
            LvShortcut42.SubItems.Add(Shortcut42)
            LvShortcut43.SubItems.Add(Shortcut43)
            LvShortcut44.SubItems.Add(Shortcut44)
            LvShortcut45.SubItems.Add(Shortcut45)
            LvShortcut46.SubItems.Add(Shortcut46)
            LvShortcut47.SubItems.Add(Shortcut47)
            LvShortcut48.SubItems.Add(Shortcut48)
            LvShortcut49.SubItems.Add(Shortcut49)
            LvShortcut50.SubItems.Add(Shortcut50)
            LvShortcut51.SubItems.Add(Shortcut51)
            LvShortcut52.SubItems.Add(Shortcut52)
            LvShortcut53.SubItems.Add(Shortcut53)
            LvShortcut54.SubItems.Add(Shortcut54)
            LvShortcut55.SubItems.Add(Shortcut55)
            LvShortcut56.SubItems.Add(Shortcut56)
            LvShortcut57.SubItems.Add(Shortcut57)
            LvShortcut58.SubItems.Add(Shortcut58)
            LvShortcut59.SubItems.Add(Shortcut59)
            LvShortcut60.SubItems.Add(Shortcut60)
            LvShortcut61.SubItems.Add(Shortcut61)
            LvShortcut62.SubItems.Add(Shortcut62)
            LvShortcut63.SubItems.Add(Shortcut63)
            LvShortcut64.SubItems.Add(Shortcut64)
            LvShortcut65.SubItems.Add(Shortcut65)
            LvShortcut66.SubItems.Add(Shortcut66)
            LvShortcut67.SubItems.Add(Shortcut67)
            LvShortcut68.SubItems.Add(Shortcut68)
            LvShortcut69.SubItems.Add(Shortcut69)
            LvShortcut70.SubItems.Add(Shortcut70)
            LvShortcut71.SubItems.Add(Shortcut71)
            LvShortcut72.SubItems.Add(Shortcut72)
            LvShortcut73.SubItems.Add(Shortcut73)
            LvShortcut74.SubItems.Add(Shortcut74)
            LvShortcut75.SubItems.Add(Shortcut75)
            LvShortcut76.SubItems.Add(Shortcut76)
            LvShortcut77.SubItems.Add(Shortcut77)
            LvShortcut78.SubItems.Add(Shortcut78)
            LvShortcut79.SubItems.Add(Shortcut79)
            LvShortcut80.SubItems.Add(Shortcut80)
            LvShortcut81.SubItems.Add(Shortcut81)
            LvShortcut82.SubItems.Add(Shortcut82)
            LvShortcut83.SubItems.Add(Shortcut83)
            LvShortcut84.SubItems.Add(Shortcut84)
            LvShortcut85.SubItems.Add(Shortcut85)
            LvShortcut86.SubItems.Add(Shortcut86)
            LvShortcut87.SubItems.Add(Shortcut87)
            LvShortcut88.SubItems.Add(Shortcut88)
            LvShortcut89.SubItems.Add(Shortcut89)
            LvShortcut90.SubItems.Add(Shortcut90)
            LvShortcut91.SubItems.Add(Shortcut91)
            LvShortcut92.SubItems.Add(Shortcut92)
            LvShortcut93.SubItems.Add(Shortcut93)
            LvShortcut94.SubItems.Add(Shortcut94)
            LvShortcut95.SubItems.Add(Shortcut95)
            LvShortcut96.SubItems.Add(Shortcut96)
            LvShortcut97.SubItems.Add(Shortcut97)
            LvShortcut98.SubItems.Add(Shortcut98)
            LvShortcut99.SubItems.Add(Shortcut99)
            ' The key text of LvShortcut100 becomes Items(99).SubItems(2).
            LvShortcut100.SubItems.Add(Shortcut100)
            LvShortcut101.SubItems.Add(Shortcut101)
            LvShortcut102.SubItems.Add(Shortcut102)
            LvShortcut103.SubItems.Add(Shortcut103)
            LvShortcut104.SubItems.Add(Shortcut104)
            LvShortcut105.SubItems.Add(Shortcut105)
            LvShortcut106.SubItems.Add(Shortcut106)
            LvShortcut107.SubItems.Add(Shortcut107)
            LvShortcut108.SubItems.Add(Shortcut108)
            LvShortcut109.SubItems.Add(Shortcut109)
            LvShortcut110.SubItems.Add(Shortcut110)
            LvShortcut111.SubItems.Add(Shortcut111)
            LvShortcut112.SubItems.Add(Shortcut112)
            LvShortcut113.SubItems.Add(Shortcut113)
            LvShortcut114.SubItems.Add(Shortcut114)
            LvShortcut115.SubItems.Add(Shortcut115)
            LvShortcut116.SubItems.Add(Shortcut116)
            LvShortcut117.SubItems.Add(Shortcut117)
            LvShortcut118.SubItems.Add(Shortcut118)
            LvShortcut119.SubItems.Add(Shortcut119)
            LvShortcut120.SubItems.Add(Shortcut120)
            LvShortcut121.SubItems.Add(Shortcut121)
            LvShortcut122.SubItems.Add(Shortcut122)
            LvShortcut123.SubItems.Add(Shortcut123)
            ' The key text of LvShortcut124 becomes Items(125).SubItems(2).
            LvShortcut124.SubItems.Add(Shortcut124)
            LvShortcut125.SubItems.Add(Shortcut125)
            LvShortcut126.SubItems.Add(Shortcut126)
            LvShortcut127.SubItems.Add(Shortcut127)
            LvShortcut128.SubItems.Add(Shortcut128)
            LvShortcut129.SubItems.Add(Shortcut129)
            LvShortcut130.SubItems.Add(Shortcut130)
            LvShortcut131.SubItems.Add(Shortcut131)
            LvShortcut132.SubItems.Add(Shortcut132)
            LvShortcut133.SubItems.Add(Shortcut133)
            LvShortcut134.SubItems.Add(Shortcut134)
            LvShortcut135.SubItems.Add(Shortcut135)
            LvShortcut136.SubItems.Add(Shortcut136)
            LvShortcut137.SubItems.Add(Shortcut137)
            LvShortcut138.SubItems.Add(Shortcut138)
            LvShortcut139.SubItems.Add(Shortcut139)
            LvShortcut140.SubItems.Add(Shortcut140)
            LvShortcut141.SubItems.Add(Shortcut141)
            LvShortcut142.SubItems.Add(Shortcut142)
            LvShortcut143.SubItems.Add(Shortcut143)
            LvShortcut144.SubItems.Add(Shortcut144)
            LvShortcut145.SubItems.Add(Shortcut145)
            LvShortcut146.SubItems.Add(Shortcut146)
            LvShortcut147.SubItems.Add(Shortcut147)
            LvShortcut148.SubItems.Add(Shortcut148)
            LvShortcut149.SubItems.Add(Shortcut149)
            LvShortcut150.SubItems.Add(Shortcut150)
            LvShortcut151.SubItems.Add(Shortcut151)
            LvShortcut152.SubItems.Add(Shortcut152)
            LvShortcut153.SubItems.Add(Shortcut153)
            LvShortcut154.SubItems.Add(Shortcut154)
            LvShortcut155.SubItems.Add(Shortcut155)
            LvShortcut156.SubItems.Add(Shortcut156)
            LvShortcut157.SubItems.Add(Shortcut157)
            LvShortcut158.SubItems.Add(Shortcut158)
            LvShortcut159.SubItems.Add(Shortcut159)
            LvShortcut160.SubItems.Add(Shortcut160)
            LvShortcut161.SubItems.Add(Shortcut161)
            LvShortcut162.SubItems.Add(Shortcut162)
            LvShortcut163.SubItems.Add(Shortcut163)
            LvShortcut164.SubItems.Add(Shortcut164)
            LvShortcut165.SubItems.Add(Shortcut165)
            LvShortcut166.SubItems.Add(Shortcut166)
            LvShortcut167.SubItems.Add(Shortcut167)
            LvShortcut168.SubItems.Add(Shortcut168)
            LvShortcut169.SubItems.Add(Shortcut169)
            LvShortcut170.SubItems.Add(Shortcut170)
            LvShortcut171.SubItems.Add(Shortcut171)
            ' The key text of LvShortcut172 becomes Items(176).SubItems(2).
            LvShortcut172.SubItems.Add(Shortcut172)
            LvShortcut173.SubItems.Add(Shortcut173)
            LvShortcut174.SubItems.Add(Shortcut174)
            LvShortcut175.SubItems.Add(Shortcut175)
            LvShortcut176.SubItems.Add(Shortcut176)
            LvShortcut177.SubItems.Add(Shortcut177)
            ' The key text of LvShortcut178 becomes Items(123).SubItems(2), between the key texts
            ' of 123 and 179 on screen.
            LvShortcut178.SubItems.Add(Shortcut178)
            LvShortcut179.SubItems.Add(Shortcut179)
            LvShortcut180.SubItems.Add(Shortcut180)
            LvShortcut181.SubItems.Add(Shortcut181)
            ' The key text of LvShortcut182 becomes Items(175).SubItems(2). After this, every item
            ' has three columns of text, and only its check state is left to set.
            LvShortcut182.SubItems.Add(Shortcut182)

            ' Checked is set on items that are not yet in the list. The box reflects the enabled
            ' flag on screen only when LvShortcuts shows check boxes.
            LvShortcut1.Checked = ShortcutEnabled1
            ' LvShortcut2 carries AdxShortcutEnabled2 as it was read at the start of the method,
            ' and that state stays with the item when it is added at index 1.
            LvShortcut2.Checked = ShortcutEnabled2
            LvShortcut3.Checked = ShortcutEnabled3
            LvShortcut4.Checked = ShortcutEnabled4
            LvShortcut5.Checked = ShortcutEnabled5
            LvShortcut6.Checked = ShortcutEnabled6
            LvShortcut7.Checked = ShortcutEnabled7
            LvShortcut8.Checked = ShortcutEnabled8
            LvShortcut9.Checked = ShortcutEnabled9
            LvShortcut10.Checked = ShortcutEnabled10
            LvShortcut11.Checked = ShortcutEnabled11
            LvShortcut12.Checked = ShortcutEnabled12
            LvShortcut13.Checked = ShortcutEnabled13
            LvShortcut14.Checked = ShortcutEnabled14
            LvShortcut15.Checked = ShortcutEnabled15
            LvShortcut16.Checked = ShortcutEnabled16
            LvShortcut17.Checked = ShortcutEnabled17
            LvShortcut18.Checked = ShortcutEnabled18
            LvShortcut19.Checked = ShortcutEnabled19
            LvShortcut20.Checked = ShortcutEnabled20
            LvShortcut21.Checked = ShortcutEnabled21
            LvShortcut22.Checked = ShortcutEnabled22
            LvShortcut23.Checked = ShortcutEnabled23
            LvShortcut24.Checked = ShortcutEnabled24
            LvShortcut25.Checked = ShortcutEnabled25
            LvShortcut26.Checked = ShortcutEnabled26
            LvShortcut27.Checked = ShortcutEnabled27
            LvShortcut28.Checked = ShortcutEnabled28
            LvShortcut29.Checked = ShortcutEnabled29
            LvShortcut30.Checked = ShortcutEnabled30
            LvShortcut31.Checked = ShortcutEnabled31
            LvShortcut32.Checked = ShortcutEnabled32
            LvShortcut33.Checked = ShortcutEnabled33
            LvShortcut34.Checked = ShortcutEnabled34
            LvShortcut35.Checked = ShortcutEnabled35
            LvShortcut36.Checked = ShortcutEnabled36
            LvShortcut37.Checked = ShortcutEnabled37
            LvShortcut38.Checked = ShortcutEnabled38
            LvShortcut39.Checked = ShortcutEnabled39
            LvShortcut40.Checked = ShortcutEnabled40
            LvShortcut41.Checked = ShortcutEnabled41
            LvShortcut42.Checked = ShortcutEnabled42
            LvShortcut43.Checked = ShortcutEnabled43
            LvShortcut44.Checked = ShortcutEnabled44
            LvShortcut45.Checked = ShortcutEnabled45
            LvShortcut46.Checked = ShortcutEnabled46
            LvShortcut47.Checked = ShortcutEnabled47
            LvShortcut48.Checked = ShortcutEnabled48
            LvShortcut49.Checked = ShortcutEnabled49
            LvShortcut50.Checked = ShortcutEnabled50
            LvShortcut51.Checked = ShortcutEnabled51
            LvShortcut52.Checked = ShortcutEnabled52
            LvShortcut53.Checked = ShortcutEnabled53
            LvShortcut54.Checked = ShortcutEnabled54
            LvShortcut55.Checked = ShortcutEnabled55
            LvShortcut56.Checked = ShortcutEnabled56
            LvShortcut57.Checked = ShortcutEnabled57
            LvShortcut58.Checked = ShortcutEnabled58
            LvShortcut59.Checked = ShortcutEnabled59
            LvShortcut60.Checked = ShortcutEnabled60
            LvShortcut61.Checked = ShortcutEnabled61
            LvShortcut62.Checked = ShortcutEnabled62
            LvShortcut63.Checked = ShortcutEnabled63
            LvShortcut64.Checked = ShortcutEnabled64
            LvShortcut65.Checked = ShortcutEnabled65
            LvShortcut66.Checked = ShortcutEnabled66
            LvShortcut67.Checked = ShortcutEnabled67
            LvShortcut68.Checked = ShortcutEnabled68
            LvShortcut69.Checked = ShortcutEnabled69
            LvShortcut70.Checked = ShortcutEnabled70
            LvShortcut71.Checked = ShortcutEnabled71
            LvShortcut72.Checked = ShortcutEnabled72
            LvShortcut73.Checked = ShortcutEnabled73
            LvShortcut74.Checked = ShortcutEnabled74
            LvShortcut75.Checked = ShortcutEnabled75
            LvShortcut76.Checked = ShortcutEnabled76
            LvShortcut77.Checked = ShortcutEnabled77
            LvShortcut78.Checked = ShortcutEnabled78
            LvShortcut79.Checked = ShortcutEnabled79
            LvShortcut80.Checked = ShortcutEnabled80
            LvShortcut81.Checked = ShortcutEnabled81
            LvShortcut82.Checked = ShortcutEnabled82
            LvShortcut83.Checked = ShortcutEnabled83
            LvShortcut84.Checked = ShortcutEnabled84
            LvShortcut85.Checked = ShortcutEnabled85
            LvShortcut86.Checked = ShortcutEnabled86
            LvShortcut87.Checked = ShortcutEnabled87
            LvShortcut88.Checked = ShortcutEnabled88
            LvShortcut89.Checked = ShortcutEnabled89
            LvShortcut90.Checked = ShortcutEnabled90
            LvShortcut91.Checked = ShortcutEnabled91
            LvShortcut92.Checked = ShortcutEnabled92
            LvShortcut93.Checked = ShortcutEnabled93
            LvShortcut94.Checked = ShortcutEnabled94
            LvShortcut95.Checked = ShortcutEnabled95
            LvShortcut96.Checked = ShortcutEnabled96
            LvShortcut97.Checked = ShortcutEnabled97
            LvShortcut98.Checked = ShortcutEnabled98
            LvShortcut99.Checked = ShortcutEnabled99
            LvShortcut100.Checked = ShortcutEnabled100
            LvShortcut101.Checked = ShortcutEnabled101
            LvShortcut102.Checked = ShortcutEnabled102
            LvShortcut103.Checked = ShortcutEnabled103
            LvShortcut104.Checked = ShortcutEnabled104
            LvShortcut105.Checked = ShortcutEnabled105
            LvShortcut106.Checked = ShortcutEnabled106
            LvShortcut107.Checked = ShortcutEnabled107
            LvShortcut108.Checked = ShortcutEnabled108
            LvShortcut109.Checked = ShortcutEnabled109
            LvShortcut110.Checked = ShortcutEnabled110
            LvShortcut111.Checked = ShortcutEnabled111
            LvShortcut112.Checked = ShortcutEnabled112
            LvShortcut113.Checked = ShortcutEnabled113
            LvShortcut114.Checked = ShortcutEnabled114
            LvShortcut115.Checked = ShortcutEnabled115
            LvShortcut116.Checked = ShortcutEnabled116
            LvShortcut117.Checked = ShortcutEnabled117
            LvShortcut118.Checked = ShortcutEnabled118
            LvShortcut119.Checked = ShortcutEnabled119
            LvShortcut120.Checked = ShortcutEnabled120
            LvShortcut121.Checked = ShortcutEnabled121
            LvShortcut122.Checked = ShortcutEnabled122
            ' Items(122).Checked comes from AdxShortcutEnabled123.
            LvShortcut123.Checked = ShortcutEnabled123
            LvShortcut124.Checked = ShortcutEnabled124
            LvShortcut125.Checked = ShortcutEnabled125
            LvShortcut126.Checked = ShortcutEnabled126
            LvShortcut127.Checked = ShortcutEnabled127
            LvShortcut128.Checked = ShortcutEnabled128
            LvShortcut129.Checked = ShortcutEnabled129
            ' Items(131).Checked comes from AdxShortcutEnabled130.
            LvShortcut130.Checked = ShortcutEnabled130
            LvShortcut131.Checked = ShortcutEnabled131
            LvShortcut132.Checked = ShortcutEnabled132
            LvShortcut133.Checked = ShortcutEnabled133
            LvShortcut134.Checked = ShortcutEnabled134
            LvShortcut135.Checked = ShortcutEnabled135
            LvShortcut136.Checked = ShortcutEnabled136
            LvShortcut137.Checked = ShortcutEnabled137
            LvShortcut138.Checked = ShortcutEnabled138
            LvShortcut139.Checked = ShortcutEnabled139
            LvShortcut140.Checked = ShortcutEnabled140
            LvShortcut141.Checked = ShortcutEnabled141
            LvShortcut142.Checked = ShortcutEnabled142
            LvShortcut143.Checked = ShortcutEnabled143
            LvShortcut144.Checked = ShortcutEnabled144
            LvShortcut145.Checked = ShortcutEnabled145
            LvShortcut146.Checked = ShortcutEnabled146
            LvShortcut147.Checked = ShortcutEnabled147
            LvShortcut148.Checked = ShortcutEnabled148
            LvShortcut149.Checked = ShortcutEnabled149
            LvShortcut150.Checked = ShortcutEnabled150
            LvShortcut151.Checked = ShortcutEnabled151
            LvShortcut152.Checked = ShortcutEnabled152
            LvShortcut153.Checked = ShortcutEnabled153
            LvShortcut154.Checked = ShortcutEnabled154
            LvShortcut155.Checked = ShortcutEnabled155
            LvShortcut156.Checked = ShortcutEnabled156
            LvShortcut157.Checked = ShortcutEnabled157
            LvShortcut158.Checked = ShortcutEnabled158
            LvShortcut159.Checked = ShortcutEnabled159
            LvShortcut160.Checked = ShortcutEnabled160
            LvShortcut161.Checked = ShortcutEnabled161
            LvShortcut162.Checked = ShortcutEnabled162
            LvShortcut163.Checked = ShortcutEnabled163
            LvShortcut164.Checked = ShortcutEnabled164
            LvShortcut165.Checked = ShortcutEnabled165
            LvShortcut166.Checked = ShortcutEnabled166
            LvShortcut167.Checked = ShortcutEnabled167
            LvShortcut168.Checked = ShortcutEnabled168
            LvShortcut169.Checked = ShortcutEnabled169
            LvShortcut170.Checked = ShortcutEnabled170
            ' Items(174).Checked comes from AdxShortcutEnabled171.
            LvShortcut171.Checked = ShortcutEnabled171
            LvShortcut172.Checked = ShortcutEnabled172
            LvShortcut173.Checked = ShortcutEnabled173
            LvShortcut174.Checked = ShortcutEnabled174
            LvShortcut175.Checked = ShortcutEnabled175
            LvShortcut176.Checked = ShortcutEnabled176
            LvShortcut177.Checked = ShortcutEnabled177
            ' Items(123).Checked comes from AdxShortcutEnabled178, not from AdxShortcutEnabled124.
            LvShortcut178.Checked = ShortcutEnabled178
            ' Items(124).Checked comes from AdxShortcutEnabled179.
            LvShortcut179.Checked = ShortcutEnabled179
            LvShortcut180.Checked = ShortcutEnabled180
            LvShortcut181.Checked = ShortcutEnabled181
            ' Items(175).Checked comes from AdxShortcutEnabled182. This is the last change made to
            ' any item before it is added.
            LvShortcut182.Checked = ShortcutEnabled182

            ' Rows reach the ListView only here, after every read and translation has finished. If
            ' an earlier block throws, the list stays empty instead of half built, and
            ' ShortcutsAssignment is skipped.
            LvShortcuts.Items.Add(LvShortcut1)
            ' The number-to-index mapping in this block holds only while LvShortcuts keeps items
            ' in insertion order. If its Sorting property is anything other than None, the
            ' ListView places each added item by its text instead. Here LvShortcut2 gets
            ' zero-based index 1.
            LvShortcuts.Items.Add(LvShortcut2)
            LvShortcuts.Items.Add(LvShortcut3)
            LvShortcuts.Items.Add(LvShortcut4)
            LvShortcuts.Items.Add(LvShortcut5)
            LvShortcuts.Items.Add(LvShortcut6)
            LvShortcuts.Items.Add(LvShortcut7)
            LvShortcuts.Items.Add(LvShortcut8)
            LvShortcuts.Items.Add(LvShortcut9)
            ' Each row's index equals the number of rows added before it. LvShortcut10 follows
            ' nine rows, so its index is 9.
            LvShortcuts.Items.Add(LvShortcut10)
            LvShortcuts.Items.Add(LvShortcut11)
            LvShortcuts.Items.Add(LvShortcut12)
            LvShortcuts.Items.Add(LvShortcut13)
            LvShortcuts.Items.Add(LvShortcut14)
            LvShortcuts.Items.Add(LvShortcut15)
            LvShortcuts.Items.Add(LvShortcut16)
            LvShortcuts.Items.Add(LvShortcut17)
            LvShortcuts.Items.Add(LvShortcut18)
            LvShortcuts.Items.Add(LvShortcut19)
            LvShortcuts.Items.Add(LvShortcut20)
            LvShortcuts.Items.Add(LvShortcut21)
            LvShortcuts.Items.Add(LvShortcut22)
            LvShortcuts.Items.Add(LvShortcut23)
            LvShortcuts.Items.Add(LvShortcut24)
            LvShortcuts.Items.Add(LvShortcut25)
            LvShortcuts.Items.Add(LvShortcut26)
            LvShortcuts.Items.Add(LvShortcut27)
            LvShortcuts.Items.Add(LvShortcut28)
            LvShortcuts.Items.Add(LvShortcut29)
            LvShortcuts.Items.Add(LvShortcut30)
            LvShortcuts.Items.Add(LvShortcut31)
            LvShortcuts.Items.Add(LvShortcut32)
            LvShortcuts.Items.Add(LvShortcut33)
            LvShortcuts.Items.Add(LvShortcut34)
            LvShortcuts.Items.Add(LvShortcut35)
            LvShortcuts.Items.Add(LvShortcut36)
            LvShortcuts.Items.Add(LvShortcut37)
            LvShortcuts.Items.Add(LvShortcut38)
            LvShortcuts.Items.Add(LvShortcut39)
            LvShortcuts.Items.Add(LvShortcut40)
            LvShortcuts.Items.Add(LvShortcut41)
            LvShortcuts.Items.Add(LvShortcut42)
            LvShortcuts.Items.Add(LvShortcut43)
            LvShortcuts.Items.Add(LvShortcut44)
            LvShortcuts.Items.Add(LvShortcut45)
            LvShortcuts.Items.Add(LvShortcut46)
            LvShortcuts.Items.Add(LvShortcut47)
            LvShortcuts.Items.Add(LvShortcut48)
            LvShortcuts.Items.Add(LvShortcut49)
            ' LvShortcut50 follows 49 rows and gets zero-based index 49.
            LvShortcuts.Items.Add(LvShortcut50)
            LvShortcuts.Items.Add(LvShortcut51)
            LvShortcuts.Items.Add(LvShortcut52)
            LvShortcuts.Items.Add(LvShortcut53)
            LvShortcuts.Items.Add(LvShortcut54)
            LvShortcuts.Items.Add(LvShortcut55)
            LvShortcuts.Items.Add(LvShortcut56)
            LvShortcuts.Items.Add(LvShortcut57)
            LvShortcuts.Items.Add(LvShortcut58)
            LvShortcuts.Items.Add(LvShortcut59)
            LvShortcuts.Items.Add(LvShortcut60)
            LvShortcuts.Items.Add(LvShortcut61)
            LvShortcuts.Items.Add(LvShortcut62)
            ' LvShortcut63 gets zero-based index 62. Dropping any Add statement leaves that item
            ' built but never shown, and moves every row after it up by one.
            LvShortcuts.Items.Add(LvShortcut63)
            LvShortcuts.Items.Add(LvShortcut64)
            LvShortcuts.Items.Add(LvShortcut65)
            LvShortcuts.Items.Add(LvShortcut66)
            LvShortcuts.Items.Add(LvShortcut67)
            LvShortcuts.Items.Add(LvShortcut68)
            LvShortcuts.Items.Add(LvShortcut69)
            LvShortcuts.Items.Add(LvShortcut70)
            LvShortcuts.Items.Add(LvShortcut71)
            LvShortcuts.Items.Add(LvShortcut72)
            LvShortcuts.Items.Add(LvShortcut73)
            LvShortcuts.Items.Add(LvShortcut74)
            LvShortcuts.Items.Add(LvShortcut75)
            LvShortcuts.Items.Add(LvShortcut76)
            LvShortcuts.Items.Add(LvShortcut77)
            LvShortcuts.Items.Add(LvShortcut78)
            LvShortcuts.Items.Add(LvShortcut79)
            LvShortcuts.Items.Add(LvShortcut80)
            LvShortcuts.Items.Add(LvShortcut81)
            LvShortcuts.Items.Add(LvShortcut82)
            LvShortcuts.Items.Add(LvShortcut83)
            LvShortcuts.Items.Add(LvShortcut84)
            LvShortcuts.Items.Add(LvShortcut85)
            LvShortcuts.Items.Add(LvShortcut86)
            LvShortcuts.Items.Add(LvShortcut87)
            LvShortcuts.Items.Add(LvShortcut88)
            LvShortcuts.Items.Add(LvShortcut89)
            LvShortcuts.Items.Add(LvShortcut90)
            LvShortcuts.Items.Add(LvShortcut91)
            LvShortcuts.Items.Add(LvShortcut92)
            LvShortcuts.Items.Add(LvShortcut93)
            LvShortcuts.Items.Add(LvShortcut94)
            LvShortcuts.Items.Add(LvShortcut95)
            LvShortcuts.Items.Add(LvShortcut96)
            LvShortcuts.Items.Add(LvShortcut97)
            LvShortcuts.Items.Add(LvShortcut98)
            LvShortcuts.Items.Add(LvShortcut99)
            ' LvShortcut100 follows 99 rows and gets zero-based index 99.
            LvShortcuts.Items.Add(LvShortcut100)
            LvShortcuts.Items.Add(LvShortcut101)
            LvShortcuts.Items.Add(LvShortcut102)
            LvShortcuts.Items.Add(LvShortcut103)
            LvShortcuts.Items.Add(LvShortcut104)
            LvShortcuts.Items.Add(LvShortcut105)
            LvShortcuts.Items.Add(LvShortcut106)
            LvShortcuts.Items.Add(LvShortcut107)
            LvShortcuts.Items.Add(LvShortcut108)
            LvShortcuts.Items.Add(LvShortcut109)
            LvShortcuts.Items.Add(LvShortcut110)
            LvShortcuts.Items.Add(LvShortcut111)
            LvShortcuts.Items.Add(LvShortcut112)
            LvShortcuts.Items.Add(LvShortcut113)
            LvShortcuts.Items.Add(LvShortcut114)
            LvShortcuts.Items.Add(LvShortcut115)
            LvShortcuts.Items.Add(LvShortcut116)
            LvShortcuts.Items.Add(LvShortcut117)
            LvShortcuts.Items.Add(LvShortcut118)
            LvShortcuts.Items.Add(LvShortcut119)
            LvShortcuts.Items.Add(LvShortcut120)
            LvShortcuts.Items.Add(LvShortcut121)
            ' A ListViewItem can sit in only one ListView, and in one place only. Adding the same
            ' LvShortcutN a second time, here or in any later Add, throws, and the Catch then
            ' skips ShortcutsAssignment.
            LvShortcuts.Items.Add(LvShortcut122)
            ' LvShortcut123 gets zero-based index 122. Up to here, each item's row index is its
            ' number minus one.
            LvShortcuts.Items.Add(LvShortcut123)
            ' The display order does not follow the setting numbers. Items 178 and 179 are added
            ' straight after 123, so item 124 ends up at zero-based index 125 instead of 123. Code
            ' that turns a row index back into a setting number must use this order, not the index
            ' plus one.
            LvShortcuts.Items.Add(LvShortcut178)
            ' LvShortcut179 follows 124 rows (numbers 1 to 123 and item 178), so it gets
            ' zero-based index 124.
            LvShortcuts.Items.Add(LvShortcut179)
            ' Items 124 to 130 sit two rows later than their number suggests. For example, item
            ' 130 is at zero-based index 131.
            LvShortcuts.Items.Add(LvShortcut124)
            ' LvShortcut125 follows 126 rows (numbers 1 to 124, then 178 and 179) and gets
            ' zero-based index 126. For indexes 125 to 131, the setting number is the index minus
            ' one.
            LvShortcuts.Items.Add(LvShortcut125)
            LvShortcuts.Items.Add(LvShortcut126)
            LvShortcuts.Items.Add(LvShortcut127)
            ' LvShortcut128 gets zero-based index 129, two more than its number minus one.
            LvShortcuts.Items.Add(LvShortcut128)
            LvShortcuts.Items.Add(LvShortcut129)
            LvShortcuts.Items.Add(LvShortcut130)
            ' Items 180 and 181 follow item 130 and take zero-based indexes 132 and 133. That
            ' pushes items 131 to 171 three rows down: item 131 is at index 134 and item 171 is at
            ' index 174.
            LvShortcuts.Items.Add(LvShortcut180)
            ' After this Add, Items.Count is 134: numbers 1 to 130 plus items 178, 179, 180 and
            ' 181.
            LvShortcuts.Items.Add(LvShortcut181)
            ' LvShortcut131 follows 134 rows and gets zero-based index 134, four more than its
            ' number minus one.
            LvShortcuts.Items.Add(LvShortcut131)
            ' LvShortcut132 gets zero-based index 135. Going back the other way, subtracting three
            ' from any index from 134 to 174 gives the setting number.
            LvShortcuts.Items.Add(LvShortcut132)
            LvShortcuts.Items.Add(LvShortcut133)
            LvShortcuts.Items.Add(LvShortcut134)
            LvShortcuts.Items.Add(LvShortcut135)
            LvShortcuts.Items.Add(LvShortcut136)
            LvShortcuts.Items.Add(LvShortcut137)
            LvShortcuts.Items.Add(LvShortcut138)
            LvShortcuts.Items.Add(LvShortcut139)
            ' LvShortcut140 gets zero-based index 143.
            LvShortcuts.Items.Add(LvShortcut140)
            LvShortcuts.Items.Add(LvShortcut141)
            LvShortcuts.Items.Add(LvShortcut142)
            LvShortcuts.Items.Add(LvShortcut143)
            LvShortcuts.Items.Add(LvShortcut144)
            LvShortcuts.Items.Add(LvShortcut145)
            LvShortcuts.Items.Add(LvShortcut146)
            LvShortcuts.Items.Add(LvShortcut147)
            LvShortcuts.Items.Add(LvShortcut148)
            LvShortcuts.Items.Add(LvShortcut149)
            ' LvShortcut150 gets zero-based index 153.
            LvShortcuts.Items.Add(LvShortcut150)
            LvShortcuts.Items.Add(LvShortcut151)
            LvShortcuts.Items.Add(LvShortcut152)
            LvShortcuts.Items.Add(LvShortcut153)
            LvShortcuts.Items.Add(LvShortcut154)
            LvShortcuts.Items.Add(LvShortcut155)
            LvShortcuts.Items.Add(LvShortcut156)
            LvShortcuts.Items.Add(LvShortcut157)
            LvShortcuts.Items.Add(LvShortcut158)
            LvShortcuts.Items.Add(LvShortcut159)
            ' LvShortcut160 gets zero-based index 163.
            LvShortcuts.Items.Add(LvShortcut160)
            LvShortcuts.Items.Add(LvShortcut161)
            LvShortcuts.Items.Add(LvShortcut162)
            LvShortcuts.Items.Add(LvShortcut163)
            LvShortcuts.Items.Add(LvShortcut164)
            LvShortcuts.Items.Add(LvShortcut165)
            LvShortcuts.Items.Add(LvShortcut166)
            LvShortcuts.Items.Add(LvShortcut167)
            LvShortcuts.Items.Add(LvShortcut168)
            LvShortcuts.Items.Add(LvShortcut169)
            ' LvShortcut170 gets zero-based index 173.
            LvShortcuts.Items.Add(LvShortcut170)
            ' After this Add, Items.Count is 175, so the next item added lands at index 175.
            LvShortcuts.Items.Add(LvShortcut171)
            ' Item 182 is placed after item 171, at zero-based index 175, so items 172 to 177 end
            ' the list at indexes 176 to 181. Every number from 1 to 182 is added exactly once,
            ' which gives 182 rows. A new shortcut needs its own Add line in this block, or it
            ' never appears.
            LvShortcuts.Items.Add(LvShortcut182)
            LvShortcuts.Items.Add(LvShortcut172)
            ' LvShortcut173 gets zero-based index 177. For indexes 176 to 181, subtracting four
            ' gives the setting number.
            LvShortcuts.Items.Add(LvShortcut173)
            LvShortcuts.Items.Add(LvShortcut174)
            ' LvShortcut175 gets zero-based index 179.
            LvShortcuts.Items.Add(LvShortcut175)
            LvShortcuts.Items.Add(LvShortcut176)
            ' LvShortcut177 is the last row, at zero-based index 181. Items.Count is 182 after
            ' this Add, the same count on every successful reload because Clear ran at the start.
            LvShortcuts.Items.Add(LvShortcut177)


            ' This runs only after all 182 rows have been added without error. Any exception above
            ' jumps to the Catch and skips this call.
            ShortcutsAssignment()

        Catch ex As Exception
            ' The exception is logged and not rethrown, so the caller gets no sign that the load
            ' failed.
            Log.Error(ex, "Error in CbxCtrl_CheckedChanged event")
        End Try
    End Sub


#End Region


End Class
