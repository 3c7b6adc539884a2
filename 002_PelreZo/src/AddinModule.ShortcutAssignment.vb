Imports PelreZo.NLog
Imports System.Deployment.Application
Imports ObroVik.MSO
Imports QlmLicenseLib


Partial Public Class AddinModule
    Inherits ObroVik.MSO.ADXAddinModule


#Region "Shortcuts"

#Region "Shortcut -Run ADX Macro"

    ''' <summary>
    ''' Copies the saved key combination and the on/off flag for each of the 182 shortcut slots from
    ''' My.Settings onto the matching AdxKeyboardShortcut component. Slot N always reads
    ''' AdxShortcutN and AdxShortcutEnabledN. Adding a slot therefore needs a component, both
    ''' settings, and one line with the same number in each of the two blocks below. The method only
    ''' reads settings and never saves them, so calling it again reapplies whatever values
    ''' My.Settings holds in memory at that moment.
    ''' </summary>
    Public Sub ShortcutAssignment()

        ' A single Try covers every assignment, so the first one that throws stops all the rest.
        ' Slots handled before it already carry the new values, and slots after it keep whatever
        ' they had before the call.
        Try

            ' All key texts are applied before any Enabled flag is set. If a text assignment
            ' throws, no flag is touched in this call, so every slot keeps its previous on/off
            ' state, including the slots whose text was already replaced. Texts are passed on
            ' exactly as stored. Nothing here trims them, checks their format or compares two
            ' slots, so an empty or duplicate combination reaches the component unchanged.
            AdxKeyboardShortcut1.ShortcutText = My.Settings.AdxShortcut1
            ' Slot 2 pairs component 2 with setting AdxShortcut2. Only the matching digits link
            ' them. A line that pointed component 2 at another slot's setting would still compile.
            ' It would quietly give two components the same combination, and slot 2's own stored
            ' keys would never be applied.
            AdxKeyboardShortcut2.ShortcutText = My.Settings.AdxShortcut2
            AdxKeyboardShortcut3.ShortcutText = My.Settings.AdxShortcut3
            AdxKeyboardShortcut4.ShortcutText = My.Settings.AdxShortcut4
            ' Either half of each line can throw: reading the My.Settings property or writing
            ' ShortcutText. Both sit inside the one Try, so the logged exception does not show
            ' which side failed. It only shows that the text block stopped somewhere.
            AdxKeyboardShortcut5.ShortcutText = My.Settings.AdxShortcut5
            AdxKeyboardShortcut6.ShortcutText = My.Settings.AdxShortcut6
            AdxKeyboardShortcut7.ShortcutText = My.Settings.AdxShortcut7
            AdxKeyboardShortcut8.ShortcutText = My.Settings.AdxShortcut8
            AdxKeyboardShortcut9.ShortcutText = My.Settings.AdxShortcut9
            ' Slot 10 is the first name with two digits. AdxShortcut1 also exists, so a typo that
            ' drops the final zero still compiles and copies slot 1's keys onto component 10. The
            ' same trap returns at every multiple of ten, for example slot 20 reading AdxShortcut2
            ' or slot 100 reading AdxShortcut10.
            AdxKeyboardShortcut10.ShortcutText = My.Settings.AdxShortcut10
            AdxKeyboardShortcut11.ShortcutText = My.Settings.AdxShortcut11
            AdxKeyboardShortcut12.ShortcutText = My.Settings.AdxShortcut12
            AdxKeyboardShortcut13.ShortcutText = My.Settings.AdxShortcut13
            AdxKeyboardShortcut14.ShortcutText = My.Settings.AdxShortcut14
            AdxKeyboardShortcut15.ShortcutText = My.Settings.AdxShortcut15
            AdxKeyboardShortcut16.ShortcutText = My.Settings.AdxShortcut16
            AdxKeyboardShortcut17.ShortcutText = My.Settings.AdxShortcut17
            AdxKeyboardShortcut18.ShortcutText = My.Settings.AdxShortcut18
            AdxKeyboardShortcut19.ShortcutText = My.Settings.AdxShortcut19
            AdxKeyboardShortcut20.ShortcutText = My.Settings.AdxShortcut20
            AdxKeyboardShortcut21.ShortcutText = My.Settings.AdxShortcut21
            AdxKeyboardShortcut22.ShortcutText = My.Settings.AdxShortcut22
            AdxKeyboardShortcut23.ShortcutText = My.Settings.AdxShortcut23
            AdxKeyboardShortcut24.ShortcutText = My.Settings.AdxShortcut24
            ' The order of lines inside this block matters only when something throws. On success
            ' every component ends up with its own setting whatever the order. On failure, the
            ' lines above the failing one decide which slots were updated, so reordering changes
            ' what a failed call leaves behind.
            AdxKeyboardShortcut25.ShortcutText = My.Settings.AdxShortcut25
            AdxKeyboardShortcut26.ShortcutText = My.Settings.AdxShortcut26
            AdxKeyboardShortcut27.ShortcutText = My.Settings.AdxShortcut27
            AdxKeyboardShortcut28.ShortcutText = My.Settings.AdxShortcut28
            AdxKeyboardShortcut29.ShortcutText = My.Settings.AdxShortcut29
            AdxKeyboardShortcut30.ShortcutText = My.Settings.AdxShortcut30
            AdxKeyboardShortcut31.ShortcutText = My.Settings.AdxShortcut31
            AdxKeyboardShortcut32.ShortcutText = My.Settings.AdxShortcut32
            AdxKeyboardShortcut33.ShortcutText = My.Settings.AdxShortcut33
            AdxKeyboardShortcut34.ShortcutText = My.Settings.AdxShortcut34
            AdxKeyboardShortcut35.ShortcutText = My.Settings.AdxShortcut35
            AdxKeyboardShortcut36.ShortcutText = My.Settings.AdxShortcut36
            AdxKeyboardShortcut37.ShortcutText = My.Settings.AdxShortcut37
            AdxKeyboardShortcut38.ShortcutText = My.Settings.AdxShortcut38
            AdxKeyboardShortcut39.ShortcutText = My.Settings.AdxShortcut39
            AdxKeyboardShortcut40.ShortcutText = My.Settings.AdxShortcut40
            AdxKeyboardShortcut41.ShortcutText = My.Settings.AdxShortcut41
            AdxKeyboardShortcut42.ShortcutText = My.Settings.AdxShortcut42
            AdxKeyboardShortcut43.ShortcutText = My.Settings.AdxShortcut43
            AdxKeyboardShortcut44.ShortcutText = My.Settings.AdxShortcut44
            AdxKeyboardShortcut45.ShortcutText = My.Settings.AdxShortcut45
            AdxKeyboardShortcut46.ShortcutText = My.Settings.AdxShortcut46
            AdxKeyboardShortcut47.ShortcutText = My.Settings.AdxShortcut47
            AdxKeyboardShortcut48.ShortcutText = My.Settings.AdxShortcut48
            AdxKeyboardShortcut49.ShortcutText = My.Settings.AdxShortcut49
            ' No line here is conditional. Each call writes all 182 texts, even when a stored
            ' value equals what the component already holds. A repeated call with unchanged
            ' settings therefore performs the same writes again and ends in the same state.
            AdxKeyboardShortcut50.ShortcutText = My.Settings.AdxShortcut50
            AdxKeyboardShortcut51.ShortcutText = My.Settings.AdxShortcut51
            AdxKeyboardShortcut52.ShortcutText = My.Settings.AdxShortcut52
            AdxKeyboardShortcut53.ShortcutText = My.Settings.AdxShortcut53
            AdxKeyboardShortcut54.ShortcutText = My.Settings.AdxShortcut54
            AdxKeyboardShortcut55.ShortcutText = My.Settings.AdxShortcut55
            AdxKeyboardShortcut56.ShortcutText = My.Settings.AdxShortcut56
            AdxKeyboardShortcut57.ShortcutText = My.Settings.AdxShortcut57
            AdxKeyboardShortcut58.ShortcutText = My.Settings.AdxShortcut58
            AdxKeyboardShortcut59.ShortcutText = My.Settings.AdxShortcut59
            AdxKeyboardShortcut60.ShortcutText = My.Settings.AdxShortcut60
            AdxKeyboardShortcut61.ShortcutText = My.Settings.AdxShortcut61
            AdxKeyboardShortcut62.ShortcutText = My.Settings.AdxShortcut62
            AdxKeyboardShortcut63.ShortcutText = My.Settings.AdxShortcut63
            AdxKeyboardShortcut64.ShortcutText = My.Settings.AdxShortcut64
            ' The numbers are part of fixed property and field names, not an index. No slot can be
            ' chosen by a number at run time, and every slot needs its own written line. Because
            ' My.Settings members are generated as typed properties, renaming or removing a
            ' setting without updating its line fails at compile time, not at run time.
            AdxKeyboardShortcut65.ShortcutText = My.Settings.AdxShortcut65
            AdxKeyboardShortcut66.ShortcutText = My.Settings.AdxShortcut66
            AdxKeyboardShortcut67.ShortcutText = My.Settings.AdxShortcut67
            AdxKeyboardShortcut68.ShortcutText = My.Settings.AdxShortcut68
            AdxKeyboardShortcut69.ShortcutText = My.Settings.AdxShortcut69
            AdxKeyboardShortcut70.ShortcutText = My.Settings.AdxShortcut70
            AdxKeyboardShortcut71.ShortcutText = My.Settings.AdxShortcut71
            AdxKeyboardShortcut72.ShortcutText = My.Settings.AdxShortcut72
            AdxKeyboardShortcut73.ShortcutText = My.Settings.AdxShortcut73
            AdxKeyboardShortcut74.ShortcutText = My.Settings.AdxShortcut74
            AdxKeyboardShortcut75.ShortcutText = My.Settings.AdxShortcut75
            AdxKeyboardShortcut76.ShortcutText = My.Settings.AdxShortcut76
            AdxKeyboardShortcut77.ShortcutText = My.Settings.AdxShortcut77
            AdxKeyboardShortcut78.ShortcutText = My.Settings.AdxShortcut78
            AdxKeyboardShortcut79.ShortcutText = My.Settings.AdxShortcut79
            AdxKeyboardShortcut80.ShortcutText = My.Settings.AdxShortcut80
            AdxKeyboardShortcut81.ShortcutText = My.Settings.AdxShortcut81
            AdxKeyboardShortcut82.ShortcutText = My.Settings.AdxShortcut82
            AdxKeyboardShortcut83.ShortcutText = My.Settings.AdxShortcut83
            AdxKeyboardShortcut84.ShortcutText = My.Settings.AdxShortcut84
            AdxKeyboardShortcut85.ShortcutText = My.Settings.AdxShortcut85
            AdxKeyboardShortcut86.ShortcutText = My.Settings.AdxShortcut86
            AdxKeyboardShortcut87.ShortcutText = My.Settings.AdxShortcut87
            AdxKeyboardShortcut88.ShortcutText = My.Settings.AdxShortcut88
            AdxKeyboardShortcut89.ShortcutText = My.Settings.AdxShortcut89
            AdxKeyboardShortcut90.ShortcutText = My.Settings.AdxShortcut90
            ' Each setting is read only when its own line runs. The method takes no snapshot of
            ' My.Settings first, so the values applied are the ones present as each line is
            ' reached. The first block is also finished before any on/off value is read.
            AdxKeyboardShortcut91.ShortcutText = My.Settings.AdxShortcut91
            AdxKeyboardShortcut92.ShortcutText = My.Settings.AdxShortcut92
            AdxKeyboardShortcut93.ShortcutText = My.Settings.AdxShortcut93
            AdxKeyboardShortcut94.ShortcutText = My.Settings.AdxShortcut94
            AdxKeyboardShortcut95.ShortcutText = My.Settings.AdxShortcut95
            AdxKeyboardShortcut96.ShortcutText = My.Settings.AdxShortcut96
            AdxKeyboardShortcut97.ShortcutText = My.Settings.AdxShortcut97
            AdxKeyboardShortcut98.ShortcutText = My.Settings.AdxShortcut98
            AdxKeyboardShortcut99.ShortcutText = My.Settings.AdxShortcut99
            AdxKeyboardShortcut100.ShortcutText = My.Settings.AdxShortcut100
            AdxKeyboardShortcut101.ShortcutText = My.Settings.AdxShortcut101
            AdxKeyboardShortcut102.ShortcutText = My.Settings.AdxShortcut102
            AdxKeyboardShortcut103.ShortcutText = My.Settings.AdxShortcut103
            AdxKeyboardShortcut104.ShortcutText = My.Settings.AdxShortcut104
            AdxKeyboardShortcut105.ShortcutText = My.Settings.AdxShortcut105
            AdxKeyboardShortcut106.ShortcutText = My.Settings.AdxShortcut106
            AdxKeyboardShortcut107.ShortcutText = My.Settings.AdxShortcut107
            AdxKeyboardShortcut108.ShortcutText = My.Settings.AdxShortcut108
            AdxKeyboardShortcut109.ShortcutText = My.Settings.AdxShortcut109
            AdxKeyboardShortcut110.ShortcutText = My.Settings.AdxShortcut110
            AdxKeyboardShortcut111.ShortcutText = My.Settings.AdxShortcut111
            AdxKeyboardShortcut112.ShortcutText = My.Settings.AdxShortcut112
            AdxKeyboardShortcut113.ShortcutText = My.Settings.AdxShortcut113
            AdxKeyboardShortcut114.ShortcutText = My.Settings.AdxShortcut114
            AdxKeyboardShortcut115.ShortcutText = My.Settings.AdxShortcut115
            AdxKeyboardShortcut116.ShortcutText = My.Settings.AdxShortcut116
            AdxKeyboardShortcut117.ShortcutText = My.Settings.AdxShortcut117
            AdxKeyboardShortcut118.ShortcutText = My.Settings.AdxShortcut118
            AdxKeyboardShortcut119.ShortcutText = My.Settings.AdxShortcut119
            ' Worked case: if the assignment for slot 120 throws, slots 1 to 119 already hold
            ' their new text. Slots 120 to 182, 63 in all, keep their previous text. None of the
            ' 182 flags below is written, so every slot keeps its old on/off state.
            AdxKeyboardShortcut120.ShortcutText = My.Settings.AdxShortcut120
            AdxKeyboardShortcut121.ShortcutText = My.Settings.AdxShortcut121
            AdxKeyboardShortcut122.ShortcutText = My.Settings.AdxShortcut122
            AdxKeyboardShortcut123.ShortcutText = My.Settings.AdxShortcut123
            AdxKeyboardShortcut124.ShortcutText = My.Settings.AdxShortcut124
            AdxKeyboardShortcut125.ShortcutText = My.Settings.AdxShortcut125
            AdxKeyboardShortcut126.ShortcutText = My.Settings.AdxShortcut126
            AdxKeyboardShortcut127.ShortcutText = My.Settings.AdxShortcut127
            AdxKeyboardShortcut128.ShortcutText = My.Settings.AdxShortcut128
            AdxKeyboardShortcut129.ShortcutText = My.Settings.AdxShortcut129
            AdxKeyboardShortcut130.ShortcutText = My.Settings.AdxShortcut130
            AdxKeyboardShortcut131.ShortcutText = My.Settings.AdxShortcut131
            AdxKeyboardShortcut132.ShortcutText = My.Settings.AdxShortcut132
            AdxKeyboardShortcut133.ShortcutText = My.Settings.AdxShortcut133
            AdxKeyboardShortcut134.ShortcutText = My.Settings.AdxShortcut134
            AdxKeyboardShortcut135.ShortcutText = My.Settings.AdxShortcut135
            AdxKeyboardShortcut136.ShortcutText = My.Settings.AdxShortcut136
            AdxKeyboardShortcut137.ShortcutText = My.Settings.AdxShortcut137
            AdxKeyboardShortcut138.ShortcutText = My.Settings.AdxShortcut138
            AdxKeyboardShortcut139.ShortcutText = My.Settings.AdxShortcut139
            AdxKeyboardShortcut140.ShortcutText = My.Settings.AdxShortcut140
            AdxKeyboardShortcut141.ShortcutText = My.Settings.AdxShortcut141
            AdxKeyboardShortcut142.ShortcutText = My.Settings.AdxShortcut142
            AdxKeyboardShortcut143.ShortcutText = My.Settings.AdxShortcut143
            AdxKeyboardShortcut144.ShortcutText = My.Settings.AdxShortcut144
            AdxKeyboardShortcut145.ShortcutText = My.Settings.AdxShortcut145
            AdxKeyboardShortcut146.ShortcutText = My.Settings.AdxShortcut146
            AdxKeyboardShortcut147.ShortcutText = My.Settings.AdxShortcut147
            AdxKeyboardShortcut148.ShortcutText = My.Settings.AdxShortcut148
            AdxKeyboardShortcut149.ShortcutText = My.Settings.AdxShortcut149
            AdxKeyboardShortcut150.ShortcutText = My.Settings.AdxShortcut150
            AdxKeyboardShortcut151.ShortcutText = My.Settings.AdxShortcut151
            AdxKeyboardShortcut152.ShortcutText = My.Settings.AdxShortcut152
            AdxKeyboardShortcut153.ShortcutText = My.Settings.AdxShortcut153
            AdxKeyboardShortcut154.ShortcutText = My.Settings.AdxShortcut154
            AdxKeyboardShortcut155.ShortcutText = My.Settings.AdxShortcut155
            AdxKeyboardShortcut156.ShortcutText = My.Settings.AdxShortcut156
            AdxKeyboardShortcut157.ShortcutText = My.Settings.AdxShortcut157
            AdxKeyboardShortcut158.ShortcutText = My.Settings.AdxShortcut158
            AdxKeyboardShortcut159.ShortcutText = My.Settings.AdxShortcut159
            ' An empty stored text is handed to the component like any other value. If the
            ' component refuses a value by throwing, the exception ends the text block at that
            ' slot. Every later slot then keeps its old text, and every flag stays as it was.
            AdxKeyboardShortcut160.ShortcutText = My.Settings.AdxShortcut160
            AdxKeyboardShortcut161.ShortcutText = My.Settings.AdxShortcut161
            AdxKeyboardShortcut162.ShortcutText = My.Settings.AdxShortcut162
            AdxKeyboardShortcut163.ShortcutText = My.Settings.AdxShortcut163
            AdxKeyboardShortcut164.ShortcutText = My.Settings.AdxShortcut164
            AdxKeyboardShortcut165.ShortcutText = My.Settings.AdxShortcut165
            AdxKeyboardShortcut166.ShortcutText = My.Settings.AdxShortcut166
            AdxKeyboardShortcut167.ShortcutText = My.Settings.AdxShortcut167
            AdxKeyboardShortcut168.ShortcutText = My.Settings.AdxShortcut168
            AdxKeyboardShortcut169.ShortcutText = My.Settings.AdxShortcut169
            AdxKeyboardShortcut170.ShortcutText = My.Settings.AdxShortcut170
            AdxKeyboardShortcut171.ShortcutText = My.Settings.AdxShortcut171
            AdxKeyboardShortcut172.ShortcutText = My.Settings.AdxShortcut172
            AdxKeyboardShortcut173.ShortcutText = My.Settings.AdxShortcut173
            AdxKeyboardShortcut174.ShortcutText = My.Settings.AdxShortcut174
            AdxKeyboardShortcut175.ShortcutText = My.Settings.AdxShortcut175
            AdxKeyboardShortcut176.ShortcutText = My.Settings.AdxShortcut176
            AdxKeyboardShortcut177.ShortcutText = My.Settings.AdxShortcut177
            AdxKeyboardShortcut178.ShortcutText = My.Settings.AdxShortcut178
            AdxKeyboardShortcut179.ShortcutText = My.Settings.AdxShortcut179
            AdxKeyboardShortcut180.ShortcutText = My.Settings.AdxShortcut180
            ' A new slot needs its text line in this block and its flag line in the next. Placing
            ' both lines together in either block would break the rule that no flag is written
            ' before every text is in place.
            AdxKeyboardShortcut181.ShortcutText = My.Settings.AdxShortcut181
            ' Slot 182 is the last one handled here. Any component or setting numbered above it is
            ' never read or set by this method.
            AdxKeyboardShortcut182.ShortcutText = My.Settings.AdxShortcut182

            ' This block runs only when every text assignment above has succeeded. A failure while
            ' setting a flag also stops the remaining flags, which leaves those later slots with
            ' their new text but their old on/off state.
            AdxKeyboardShortcut1.Enabled = My.Settings.AdxShortcutEnabled1
            ' The second flag comes from AdxShortcutEnabled2. A slot's text and its flag are set
            ' 182 lines apart, so keeping the numbers in step is the only thing that ties a slot's
            ' on/off state to its own key text.
            AdxKeyboardShortcut2.Enabled = My.Settings.AdxShortcutEnabled2
            AdxKeyboardShortcut3.Enabled = My.Settings.AdxShortcutEnabled3
            AdxKeyboardShortcut4.Enabled = My.Settings.AdxShortcutEnabled4
            AdxKeyboardShortcut5.Enabled = My.Settings.AdxShortcutEnabled5
            AdxKeyboardShortcut6.Enabled = My.Settings.AdxShortcutEnabled6
            ' Until its own flag line runs, a slot carries its new text with its old Enabled
            ' value. For example, a slot that is on in the component but off in the settings stays
            ' enabled, with its new combination, while the lines above it run.
            AdxKeyboardShortcut7.Enabled = My.Settings.AdxShortcutEnabled7
            AdxKeyboardShortcut8.Enabled = My.Settings.AdxShortcutEnabled8
            AdxKeyboardShortcut9.Enabled = My.Settings.AdxShortcutEnabled9
            ' The dropped-digit trap applies here too. AdxShortcutEnabled1 exists, so writing it
            ' in this line would compile and copy slot 1's on/off state onto component 10.
            AdxKeyboardShortcut10.Enabled = My.Settings.AdxShortcutEnabled10
            AdxKeyboardShortcut11.Enabled = My.Settings.AdxShortcutEnabled11
            AdxKeyboardShortcut12.Enabled = My.Settings.AdxShortcutEnabled12
            AdxKeyboardShortcut13.Enabled = My.Settings.AdxShortcutEnabled13
            AdxKeyboardShortcut14.Enabled = My.Settings.AdxShortcutEnabled14
            AdxKeyboardShortcut15.Enabled = My.Settings.AdxShortcutEnabled15
            AdxKeyboardShortcut16.Enabled = My.Settings.AdxShortcutEnabled16
            AdxKeyboardShortcut17.Enabled = My.Settings.AdxShortcutEnabled17
            AdxKeyboardShortcut18.Enabled = My.Settings.AdxShortcutEnabled18
            AdxKeyboardShortcut19.Enabled = My.Settings.AdxShortcutEnabled19
            AdxKeyboardShortcut20.Enabled = My.Settings.AdxShortcutEnabled20
            AdxKeyboardShortcut21.Enabled = My.Settings.AdxShortcutEnabled21
            AdxKeyboardShortcut22.Enabled = My.Settings.AdxShortcutEnabled22
            AdxKeyboardShortcut23.Enabled = My.Settings.AdxShortcutEnabled23
            AdxKeyboardShortcut24.Enabled = My.Settings.AdxShortcutEnabled24
            AdxKeyboardShortcut25.Enabled = My.Settings.AdxShortcutEnabled25
            AdxKeyboardShortcut26.Enabled = My.Settings.AdxShortcutEnabled26
            ' Enabled is taken straight from its own setting and is never derived from the slot's
            ' text. A slot whose stored combination is empty can still be switched on, and a slot
            ' with a combination can be switched off. The two settings of a slot act
            ' independently.
            AdxKeyboardShortcut27.Enabled = My.Settings.AdxShortcutEnabled27
            AdxKeyboardShortcut28.Enabled = My.Settings.AdxShortcutEnabled28
            AdxKeyboardShortcut29.Enabled = My.Settings.AdxShortcutEnabled29
            AdxKeyboardShortcut30.Enabled = My.Settings.AdxShortcutEnabled30
            AdxKeyboardShortcut31.Enabled = My.Settings.AdxShortcutEnabled31
            AdxKeyboardShortcut32.Enabled = My.Settings.AdxShortcutEnabled32
            AdxKeyboardShortcut33.Enabled = My.Settings.AdxShortcutEnabled33
            AdxKeyboardShortcut34.Enabled = My.Settings.AdxShortcutEnabled34
            AdxKeyboardShortcut35.Enabled = My.Settings.AdxShortcutEnabled35
            AdxKeyboardShortcut36.Enabled = My.Settings.AdxShortcutEnabled36
            AdxKeyboardShortcut37.Enabled = My.Settings.AdxShortcutEnabled37
            AdxKeyboardShortcut38.Enabled = My.Settings.AdxShortcutEnabled38
            AdxKeyboardShortcut39.Enabled = My.Settings.AdxShortcutEnabled39
            AdxKeyboardShortcut40.Enabled = My.Settings.AdxShortcutEnabled40
            AdxKeyboardShortcut41.Enabled = My.Settings.AdxShortcutEnabled41
            AdxKeyboardShortcut42.Enabled = My.Settings.AdxShortcutEnabled42
            AdxKeyboardShortcut43.Enabled = My.Settings.AdxShortcutEnabled43
            AdxKeyboardShortcut44.Enabled = My.Settings.AdxShortcutEnabled44
            AdxKeyboardShortcut45.Enabled = My.Settings.AdxShortcutEnabled45
            AdxKeyboardShortcut46.Enabled = My.Settings.AdxShortcutEnabled46
            AdxKeyboardShortcut47.Enabled = My.Settings.AdxShortcutEnabled47
            AdxKeyboardShortcut48.Enabled = My.Settings.AdxShortcutEnabled48
            AdxKeyboardShortcut49.Enabled = My.Settings.AdxShortcutEnabled49
            ' Worked case: if setting flag 50 throws, all 182 slots already have their new text,
            ' and flags 1 to 49 are new. Slots 50 to 182, 133 in all, keep their old Enabled value
            ' alongside the new text.
            AdxKeyboardShortcut50.Enabled = My.Settings.AdxShortcutEnabled50
            AdxKeyboardShortcut51.Enabled = My.Settings.AdxShortcutEnabled51
            AdxKeyboardShortcut52.Enabled = My.Settings.AdxShortcutEnabled52
            AdxKeyboardShortcut53.Enabled = My.Settings.AdxShortcutEnabled53
            AdxKeyboardShortcut54.Enabled = My.Settings.AdxShortcutEnabled54
            AdxKeyboardShortcut55.Enabled = My.Settings.AdxShortcutEnabled55
            AdxKeyboardShortcut56.Enabled = My.Settings.AdxShortcutEnabled56
            AdxKeyboardShortcut57.Enabled = My.Settings.AdxShortcutEnabled57
            AdxKeyboardShortcut58.Enabled = My.Settings.AdxShortcutEnabled58
            AdxKeyboardShortcut59.Enabled = My.Settings.AdxShortcutEnabled59
            AdxKeyboardShortcut60.Enabled = My.Settings.AdxShortcutEnabled60
            AdxKeyboardShortcut61.Enabled = My.Settings.AdxShortcutEnabled61
            AdxKeyboardShortcut62.Enabled = My.Settings.AdxShortcutEnabled62
            AdxKeyboardShortcut63.Enabled = My.Settings.AdxShortcutEnabled63
            AdxKeyboardShortcut64.Enabled = My.Settings.AdxShortcutEnabled64
            AdxKeyboardShortcut65.Enabled = My.Settings.AdxShortcutEnabled65
            AdxKeyboardShortcut66.Enabled = My.Settings.AdxShortcutEnabled66
            AdxKeyboardShortcut67.Enabled = My.Settings.AdxShortcutEnabled67
            AdxKeyboardShortcut68.Enabled = My.Settings.AdxShortcutEnabled68
            AdxKeyboardShortcut69.Enabled = My.Settings.AdxShortcutEnabled69
            AdxKeyboardShortcut70.Enabled = My.Settings.AdxShortcutEnabled70
            AdxKeyboardShortcut71.Enabled = My.Settings.AdxShortcutEnabled71
            AdxKeyboardShortcut72.Enabled = My.Settings.AdxShortcutEnabled72
            AdxKeyboardShortcut73.Enabled = My.Settings.AdxShortcutEnabled73
            AdxKeyboardShortcut74.Enabled = My.Settings.AdxShortcutEnabled74
            AdxKeyboardShortcut75.Enabled = My.Settings.AdxShortcutEnabled75
            AdxKeyboardShortcut76.Enabled = My.Settings.AdxShortcutEnabled76
            ' Moving a flag line up into the text block would change what a failure leaves behind.
            ' A slot could then be switched on before later texts were written, and a text failure
            ' would no longer leave every flag untouched.
            AdxKeyboardShortcut77.Enabled = My.Settings.AdxShortcutEnabled77
            AdxKeyboardShortcut78.Enabled = My.Settings.AdxShortcutEnabled78
            AdxKeyboardShortcut79.Enabled = My.Settings.AdxShortcutEnabled79
            AdxKeyboardShortcut80.Enabled = My.Settings.AdxShortcutEnabled80
            AdxKeyboardShortcut81.Enabled = My.Settings.AdxShortcutEnabled81
            AdxKeyboardShortcut82.Enabled = My.Settings.AdxShortcutEnabled82
            AdxKeyboardShortcut83.Enabled = My.Settings.AdxShortcutEnabled83
            AdxKeyboardShortcut84.Enabled = My.Settings.AdxShortcutEnabled84
            AdxKeyboardShortcut85.Enabled = My.Settings.AdxShortcutEnabled85
            AdxKeyboardShortcut86.Enabled = My.Settings.AdxShortcutEnabled86
            AdxKeyboardShortcut87.Enabled = My.Settings.AdxShortcutEnabled87
            AdxKeyboardShortcut88.Enabled = My.Settings.AdxShortcutEnabled88
            AdxKeyboardShortcut89.Enabled = My.Settings.AdxShortcutEnabled89
            AdxKeyboardShortcut90.Enabled = My.Settings.AdxShortcutEnabled90
            AdxKeyboardShortcut91.Enabled = My.Settings.AdxShortcutEnabled91
            AdxKeyboardShortcut92.Enabled = My.Settings.AdxShortcutEnabled92
            AdxKeyboardShortcut93.Enabled = My.Settings.AdxShortcutEnabled93
            AdxKeyboardShortcut94.Enabled = My.Settings.AdxShortcutEnabled94
            AdxKeyboardShortcut95.Enabled = My.Settings.AdxShortcutEnabled95
            AdxKeyboardShortcut96.Enabled = My.Settings.AdxShortcutEnabled96
            AdxKeyboardShortcut97.Enabled = My.Settings.AdxShortcutEnabled97
            AdxKeyboardShortcut98.Enabled = My.Settings.AdxShortcutEnabled98
            AdxKeyboardShortcut99.Enabled = My.Settings.AdxShortcutEnabled99
            AdxKeyboardShortcut100.Enabled = My.Settings.AdxShortcutEnabled100
            AdxKeyboardShortcut101.Enabled = My.Settings.AdxShortcutEnabled101
            AdxKeyboardShortcut102.Enabled = My.Settings.AdxShortcutEnabled102
            AdxKeyboardShortcut103.Enabled = My.Settings.AdxShortcutEnabled103
            AdxKeyboardShortcut104.Enabled = My.Settings.AdxShortcutEnabled104
            AdxKeyboardShortcut105.Enabled = My.Settings.AdxShortcutEnabled105
            AdxKeyboardShortcut106.Enabled = My.Settings.AdxShortcutEnabled106
            AdxKeyboardShortcut107.Enabled = My.Settings.AdxShortcutEnabled107
            AdxKeyboardShortcut108.Enabled = My.Settings.AdxShortcutEnabled108
            AdxKeyboardShortcut109.Enabled = My.Settings.AdxShortcutEnabled109
            AdxKeyboardShortcut110.Enabled = My.Settings.AdxShortcutEnabled110
            AdxKeyboardShortcut111.Enabled = My.Settings.AdxShortcutEnabled111
            AdxKeyboardShortcut112.Enabled = My.Settings.AdxShortcutEnabled112
            AdxKeyboardShortcut113.Enabled = My.Settings.AdxShortcutEnabled113
            AdxKeyboardShortcut114.Enabled = My.Settings.AdxShortcutEnabled114
            AdxKeyboardShortcut115.Enabled = My.Settings.AdxShortcutEnabled115
            AdxKeyboardShortcut116.Enabled = My.Settings.AdxShortcutEnabled116
            ' Flags run in the same ascending order as the texts, and the text block has already
            ' finished by this point. After a flag failure, the slots written in full, text and
            ' flag, are always a run starting at slot 1, never a scattered set.
            AdxKeyboardShortcut117.Enabled = My.Settings.AdxShortcutEnabled117
            AdxKeyboardShortcut118.Enabled = My.Settings.AdxShortcutEnabled118
            AdxKeyboardShortcut119.Enabled = My.Settings.AdxShortcutEnabled119
            AdxKeyboardShortcut120.Enabled = My.Settings.AdxShortcutEnabled120
            AdxKeyboardShortcut121.Enabled = My.Settings.AdxShortcutEnabled121
            AdxKeyboardShortcut122.Enabled = My.Settings.AdxShortcutEnabled122
            AdxKeyboardShortcut123.Enabled = My.Settings.AdxShortcutEnabled123
            AdxKeyboardShortcut124.Enabled = My.Settings.AdxShortcutEnabled124
            AdxKeyboardShortcut125.Enabled = My.Settings.AdxShortcutEnabled125
            AdxKeyboardShortcut126.Enabled = My.Settings.AdxShortcutEnabled126
            AdxKeyboardShortcut127.Enabled = My.Settings.AdxShortcutEnabled127
            AdxKeyboardShortcut128.Enabled = My.Settings.AdxShortcutEnabled128
            AdxKeyboardShortcut129.Enabled = My.Settings.AdxShortcutEnabled129
            AdxKeyboardShortcut130.Enabled = My.Settings.AdxShortcutEnabled130
            AdxKeyboardShortcut131.Enabled = My.Settings.AdxShortcutEnabled131
            AdxKeyboardShortcut132.Enabled = My.Settings.AdxShortcutEnabled132
            AdxKeyboardShortcut133.Enabled = My.Settings.AdxShortcutEnabled133
            AdxKeyboardShortcut134.Enabled = My.Settings.AdxShortcutEnabled134
            AdxKeyboardShortcut135.Enabled = My.Settings.AdxShortcutEnabled135
            AdxKeyboardShortcut136.Enabled = My.Settings.AdxShortcutEnabled136
            AdxKeyboardShortcut137.Enabled = My.Settings.AdxShortcutEnabled137
            AdxKeyboardShortcut138.Enabled = My.Settings.AdxShortcutEnabled138
            AdxKeyboardShortcut139.Enabled = My.Settings.AdxShortcutEnabled139
            AdxKeyboardShortcut140.Enabled = My.Settings.AdxShortcutEnabled140
            AdxKeyboardShortcut141.Enabled = My.Settings.AdxShortcutEnabled141
            AdxKeyboardShortcut142.Enabled = My.Settings.AdxShortcutEnabled142
            AdxKeyboardShortcut143.Enabled = My.Settings.AdxShortcutEnabled143
            AdxKeyboardShortcut144.Enabled = My.Settings.AdxShortcutEnabled144
            AdxKeyboardShortcut145.Enabled = My.Settings.AdxShortcutEnabled145
            AdxKeyboardShortcut146.Enabled = My.Settings.AdxShortcutEnabled146
            AdxKeyboardShortcut147.Enabled = My.Settings.AdxShortcutEnabled147
            AdxKeyboardShortcut148.Enabled = My.Settings.AdxShortcutEnabled148
            AdxKeyboardShortcut149.Enabled = My.Settings.AdxShortcutEnabled149
            AdxKeyboardShortcut150.Enabled = My.Settings.AdxShortcutEnabled150
            AdxKeyboardShortcut151.Enabled = My.Settings.AdxShortcutEnabled151
            AdxKeyboardShortcut152.Enabled = My.Settings.AdxShortcutEnabled152
            AdxKeyboardShortcut153.Enabled = My.Settings.AdxShortcutEnabled153
            AdxKeyboardShortcut154.Enabled = My.Settings.AdxShortcutEnabled154
            AdxKeyboardShortcut155.Enabled = My.Settings.AdxShortcutEnabled155
            AdxKeyboardShortcut156.Enabled = My.Settings.AdxShortcutEnabled156
            AdxKeyboardShortcut157.Enabled = My.Settings.AdxShortcutEnabled157
            AdxKeyboardShortcut158.Enabled = My.Settings.AdxShortcutEnabled158
            AdxKeyboardShortcut159.Enabled = My.Settings.AdxShortcutEnabled159
            AdxKeyboardShortcut160.Enabled = My.Settings.AdxShortcutEnabled160
            AdxKeyboardShortcut161.Enabled = My.Settings.AdxShortcutEnabled161
            AdxKeyboardShortcut162.Enabled = My.Settings.AdxShortcutEnabled162
            AdxKeyboardShortcut163.Enabled = My.Settings.AdxShortcutEnabled163
            AdxKeyboardShortcut164.Enabled = My.Settings.AdxShortcutEnabled164
            AdxKeyboardShortcut165.Enabled = My.Settings.AdxShortcutEnabled165
            AdxKeyboardShortcut166.Enabled = My.Settings.AdxShortcutEnabled166
            AdxKeyboardShortcut167.Enabled = My.Settings.AdxShortcutEnabled167
            AdxKeyboardShortcut168.Enabled = My.Settings.AdxShortcutEnabled168
            AdxKeyboardShortcut169.Enabled = My.Settings.AdxShortcutEnabled169
            AdxKeyboardShortcut170.Enabled = My.Settings.AdxShortcutEnabled170
            AdxKeyboardShortcut171.Enabled = My.Settings.AdxShortcutEnabled171
            AdxKeyboardShortcut172.Enabled = My.Settings.AdxShortcutEnabled172
            AdxKeyboardShortcut173.Enabled = My.Settings.AdxShortcutEnabled173
            AdxKeyboardShortcut174.Enabled = My.Settings.AdxShortcutEnabled174
            AdxKeyboardShortcut175.Enabled = My.Settings.AdxShortcutEnabled175
            AdxKeyboardShortcut176.Enabled = My.Settings.AdxShortcutEnabled176
            AdxKeyboardShortcut177.Enabled = My.Settings.AdxShortcutEnabled177
            AdxKeyboardShortcut178.Enabled = My.Settings.AdxShortcutEnabled178
            AdxKeyboardShortcut179.Enabled = My.Settings.AdxShortcutEnabled179
            AdxKeyboardShortcut180.Enabled = My.Settings.AdxShortcutEnabled180
            ' Getting past the last flag line is the only path on which all 364 assignments have
            ' been made. From then on, every component from 1 to 182 mirrors the in-memory
            ' settings until something changes either side.
            AdxKeyboardShortcut181.Enabled = My.Settings.AdxShortcutEnabled181
            AdxKeyboardShortcut182.Enabled = My.Settings.AdxShortcutEnabled182

        Catch ex As System.Exception

            ' The exception is logged and not rethrown. The caller gets no return value or
            ' exception saying that some slots were left unchanged, so this log entry is the only
            ' trace. The message does not name the slot that failed.
            Log.Error(ex, "Error while shortcut assignment")

        End Try

    End Sub

#End Region ' "Shortcut -Run ADX Macro"

#End Region


End Class
