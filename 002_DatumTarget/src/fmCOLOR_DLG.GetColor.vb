' Turns a palette index held in pCOLOR_NO into a System.Drawing Color, with BW_MODE switching a
' few entries between two variants. Indices 1 to 9 are a short basic set, 10 to 249 are
' twenty-four hue families of ten shades each, 250 to 255 are a gray ramp, and 256 to 263 are
' eight user colours read from the UserColor section of the INI file named by G_COLOR_INI. Every
' path returns a colour: an unknown index, a missing INI entry or INI text that cannot be parsed
' gives white, or black when BW_MODE is True. GET_COLOR takes no arguments and reads pCOLOR_NO and
' BW_MODE when it is called, so their values at that moment decide the result.
Partial Public Class fmCOLOR_DLG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up the colour for the current pCOLOR_NO. The index range 1 to 263 has no gaps, so any
    ''' value in that range hits a specific case. Only indices 1, 250 to 255 and the fallbacks
    ''' depend on BW_MODE. The user entries 256 to 263 read the INI file on every call, so an edit
    ''' to that file shows up on the next call without any reload step.
    ''' </summary>
    Public Function GET_COLOR() As Color

        ' Every branch, Case Else included, ends in a Return. Control therefore never reaches the
        ' end of the function, and it never hands back a default or empty Color.
        Select Case pCOLOR_NO

            ' Index 1 is the only fixed entry whose meaning flips with BW_MODE. It gives white in
            ' normal mode and black in BW mode, the same pair the fallback paths further down
            ' return.
            Case 1 'BK
                If BW_MODE = False Then
                    Return Color.White
                Else
                    Return Color.Black
                End If

            ' Indices 2 to 9 use the framework's named colours rather than FromArgb. Color
            ' equality also compares the known-colour identity, so Color.Red here does not test
            ' equal to FromArgb(255, 0, 0) from index 10, even though both have the same RGB.
            Case 2 'RED1
                Return Color.Red
            Case 3 'GREEN1
                ' Color.Lime is full green (0, 255, 0), the same RGB as index 90. It is not the
                ' darker framework colour called Green.
                Return Color.Lime
            Case 4 'YELLOW1
                Return Color.Yellow
            Case 5 'BLUE1
                Return Color.Blue
            Case 6 'PURPLE1
                ' Magenta (255, 0, 255) and, on index 7, Cyan (0, 255, 255) match the RGB of
                ' indices 210 and 130.
                Return Color.Magenta
            Case 7 'SKYBLUE1
                Return Color.Cyan
            Case 8 'WHITE1
                ' Index 8 is mid gray (128, 128, 128) and index 9 is light gray (192, 192, 192),
                ' whatever their labels say.
                Return Color.FromArgb(128, 128, 128)
            Case 9 'LTWHITE1
                Return Color.FromArgb(192, 192, 192)

            ' From 10 to 249 each run of ten indices is one hue. Even indices hold the pure shade
            ' at five brightness levels: 255, 204, 153, 127 and 76. These are roughly 100, 80, 60,
            ' 50 and 30 percent. Index 10 is (255, 0, 0), 12 is (204, 0, 0), and so on down to 18
            ' at (76, 0, 0).
            Case 10 'RED1
                Return Color.FromArgb(255, 0, 0)
            ' Each odd index is the shade just before it, moved halfway toward gray of the same
            ' level: every channel c becomes c + (L − c) / 2, truncated, where L is the strongest
            ' channel. For red at L = 255 that gives (255, 127, 127). For index 21, from (255, 63,
            ' 0), the middle channel becomes 63 + 96 = 159 and the last becomes 127.
            Case 11 'RED-1
                Return Color.FromArgb(255, 127, 127)
            Case 12 'RED2
                Return Color.FromArgb(204, 0, 0)
            Case 13 'RED-2
                Return Color.FromArgb(204, 102, 102)
            Case 14 'RED3
                Return Color.FromArgb(153, 0, 0)
            Case 15 'RED-3
                Return Color.FromArgb(153, 76, 76)
            ' The fourth level, 127, is close to half of 255, so the last two levels are 127 and
            ' 76 rather than an even 102/51 step. Index 47's pastel is (127, 63, 63) because 127 /
            ' 2 truncates to 63.
            Case 16 'RED4
                Return Color.FromArgb(127, 0, 0)
            Case 17 'RED-4
                Return Color.FromArgb(127, 63, 63)
            Case 18 'RED5
                Return Color.FromArgb(76, 0, 0)
            Case 19 'RED-5
                Return Color.FromArgb(76, 38, 38)

            ' Moving from red toward yellow, each family raises the green channel in quarter steps
            ' of the level. Here the step is one quarter: 255 → 63, 204 → 51, 153 → 38, 127 → 31
            ' and 76 → 19, with fractions dropped (127 / 4 = 31.75 becomes 31).
            Case 20 'REDORANGE1
                Return Color.FromArgb(255, 63, 0)
            Case 21 'REDORANGE-1
                Return Color.FromArgb(255, 159, 127)
            Case 22 'REDORANGE2
                Return Color.FromArgb(204, 51, 0)
            Case 23 'REDORANGE-2
                Return Color.FromArgb(204, 127, 102)
            Case 24 'REDORANGE3
                Return Color.FromArgb(153, 38, 0)
            Case 25 'REDORANGE-3
                Return Color.FromArgb(153, 95, 76)
            Case 26 'REDORANGE4
                Return Color.FromArgb(127, 31, 0)
            Case 27 'REDORANGE-4
                Return Color.FromArgb(127, 79, 63)
            Case 28 'REDORANGE5
                Return Color.FromArgb(76, 19, 0)
            Case 29 'REDORANGE-5
                Return Color.FromArgb(76, 47, 38)

            ' In this family the green channel is half the level: 127, 102, 76, 63 and 38.
            ' Truncation gives 153 / 2 = 76 and 127 / 2 = 63.
            Case 30 'ORANGE1
                Return Color.FromArgb(255, 127, 0)
            Case 31 'ORANGE-1
                Return Color.FromArgb(255, 191, 127)
            Case 32 'ORANGE2
                Return Color.FromArgb(204, 102, 0)
            Case 33 'ORANGE-2
                Return Color.FromArgb(204, 153, 102)
            Case 34 'ORANGE3
                Return Color.FromArgb(153, 76, 0)
            Case 35 'ORANGE-3
                Return Color.FromArgb(153, 114, 76)
            Case 36 'ORANGE4
                Return Color.FromArgb(127, 63, 0)
            Case 37 'ORANGE-4
                Return Color.FromArgb(127, 95, 63)
            Case 38 'ORANGE5
                Return Color.FromArgb(76, 38, 0)
            Case 39 'ORANGE-5
                Return Color.FromArgb(76, 57, 38)

            ' Here the green channel is three quarters of the level: 191, 153, 114, 95 and 57. For
            ' example, 153 × 0.75 = 114.75 becomes 114.
            Case 40 'YELLOWORANGE1
                Return Color.FromArgb(255, 191, 0)
            Case 41 'YELLOWORANGE-1
                Return Color.FromArgb(255, 223, 127)
            Case 42 'YELLOWORANGE2
                Return Color.FromArgb(204, 153, 0)
            Case 43 'YELLOWORANGE-2
                Return Color.FromArgb(204, 178, 102)
            Case 44 'YELLOWORANGE3
                Return Color.FromArgb(153, 114, 0)
            Case 45 'YELLOWORANGE-3
                Return Color.FromArgb(153, 133, 76)
            Case 46 'YELLOWORANGE4
                Return Color.FromArgb(127, 95, 0)
            Case 47 'YELLOWORANGE-4
                Return Color.FromArgb(127, 111, 63)
            Case 48 'YELLOWORANGE5
                Return Color.FromArgb(76, 57, 0)
            Case 49 'YELLOWORANGE-5
                Return Color.FromArgb(76, 66, 38)

            ' Green now equals red at every level, so indices 50 to 59 are pure yellows running
            ' from (255, 255, 0) down to (76, 76, 0).
            Case 50 'YELLOW1
                Return Color.FromArgb(255, 255, 0)
            Case 51 'YELLOW-1
                Return Color.FromArgb(255, 255, 127)
            Case 52 'YELLOW2
                Return Color.FromArgb(204, 204, 0)
            Case 53 'YELLOW-2
                Return Color.FromArgb(204, 204, 102)
            Case 54 'YELLOW3
                Return Color.FromArgb(153, 153, 0)
            Case 55 'YELLOW-3
                Return Color.FromArgb(153, 153, 76)
            Case 56 'YELLOW4
                Return Color.FromArgb(127, 127, 0)
            Case 57 'YELLOW-4
                Return Color.FromArgb(127, 127, 63)
            Case 58 'YELLOW5
                Return Color.FromArgb(76, 76, 0)
            Case 59 'YELLOW-5
                Return Color.FromArgb(76, 76, 38)

            ' After yellow the pattern mirrors. Green stays at the level while red falls through
            ' three quarters, one half and one quarter, so 60, 70 and 80 hold (191, 255, 0), (127,
            ' 255, 0) and (63, 255, 0).
            Case 60 'YELLOWGREEN1
                Return Color.FromArgb(191, 255, 0)
            Case 61 'YELLOWGREEN-1
                Return Color.FromArgb(223, 255, 127)
            Case 62 'YELLOWGREEN2
                Return Color.FromArgb(153, 204, 0)
            Case 63 'YELLOWGREEN-2
                Return Color.FromArgb(178, 204, 102)
            Case 64 'YELLOWGREEN3
                Return Color.FromArgb(114, 153, 0)
            Case 65 'YELLOWGREEN-3
                Return Color.FromArgb(133, 153, 76)
            Case 66 'YELLOWGREEN4
                Return Color.FromArgb(95, 127, 0)
            Case 67 'YELLOWGREEN-4
                Return Color.FromArgb(111, 127, 63)
            Case 68 'YELLOWGREEN5
                Return Color.FromArgb(57, 76, 0)
            Case 69 'YELLOWGREEN-5
                Return Color.FromArgb(66, 76, 38)

            ' This run holds red at half the level, (127, 255, 0) at full brightness. It sits
            ' halfway between the yellow at 50 and the pure green at 90, whatever the label says.
            Case 70 'GREEN1
                Return Color.FromArgb(127, 255, 0)
            Case 71 'GREEN-1
                Return Color.FromArgb(191, 255, 127)
            Case 72 'GREEN2
                Return Color.FromArgb(102, 204, 0)
            Case 73 'GREEN-2
                Return Color.FromArgb(153, 204, 102)
            Case 74 'GREEN3
                Return Color.FromArgb(76, 153, 0)
            Case 75 'GREEN-3
                Return Color.FromArgb(114, 153, 76)
            Case 76 'GREEN4
                Return Color.FromArgb(63, 127, 0)
            Case 77 'GREEN-4
                Return Color.FromArgb(95, 127, 63)
            Case 78 'GREEN5
                Return Color.FromArgb(38, 76, 0)
            Case 79 'GREEN-5
                Return Color.FromArgb(57, 76, 38)

            Case 80 'BLUEGREEN1
                Return Color.FromArgb(63, 255, 0)
            Case 81 'BLUEGREEN-1
                Return Color.FromArgb(159, 255, 127)
            Case 82 'BLUEGREEN2
                Return Color.FromArgb(51, 204, 0)
            Case 83 'BLUEGREEN-2
                Return Color.FromArgb(127, 204, 102)
            Case 84 'BLUEGREEN3
                Return Color.FromArgb(38, 153, 0)
            Case 85 'BLUEGREEN-3
                Return Color.FromArgb(95, 153, 76)
            Case 86 'BLUEGREEN4
                Return Color.FromArgb(31, 127, 0)
            Case 87 'BLUEGREEN-4
                Return Color.FromArgb(79, 127, 63)
            Case 88 'BLUEGREEN5
                Return Color.FromArgb(19, 76, 0)
            Case 89 'BLUEGREEN-5
                Return Color.FromArgb(47, 76, 38)

            ' Indices 90 to 99 are pure greens with red and blue at zero. Index 90 has the same
            ' RGB as index 3, Color.Lime.
            Case 90 'GREEN1
                Return Color.FromArgb(0, 255, 0)
            Case 91 'GREEN-1
                Return Color.FromArgb(127, 255, 127)
            Case 92 'GREEN2
                Return Color.FromArgb(0, 204, 0)
            Case 93 'GREEN-2
                Return Color.FromArgb(102, 204, 102)
            Case 94 'GREEN3
                Return Color.FromArgb(0, 153, 0)
            Case 95 'GREEN-3
                Return Color.FromArgb(76, 153, 76)
            Case 96 'GREEN4
                Return Color.FromArgb(0, 127, 0)
            Case 97 'GREEN-4
                Return Color.FromArgb(63, 127, 63)
            Case 98 'GREEN5
                Return Color.FromArgb(0, 76, 0)
            Case 99 'GREEN-5
                Return Color.FromArgb(38, 76, 38)

            ' From green toward cyan, the blue channel rises in the same quarter steps: 63 here,
            ' then 127 at 110 and 191 at 120. Red stays at zero in the pure shades.
            Case 100 'GREENCYAN1
                Return Color.FromArgb(0, 255, 63)
            Case 101 'GREENCYAN-1
                Return Color.FromArgb(127, 255, 159)
            Case 102 'GREENCYAN2
                Return Color.FromArgb(0, 204, 51)
            Case 103 'GREENCYAN-2
                Return Color.FromArgb(102, 204, 127)
            Case 104 'GREENCYAN3
                Return Color.FromArgb(0, 153, 38)
            Case 105 'GREENCYAN-3
                Return Color.FromArgb(76, 153, 95)
            Case 106 'GREENCYAN4
                Return Color.FromArgb(0, 127, 31)
            Case 107 'GREENCYAN-4
                Return Color.FromArgb(63, 127, 79)
            Case 108 'GREENCYAN5
                Return Color.FromArgb(0, 76, 19)
            Case 109 'GREENCYAN-5
                Return Color.FromArgb(38, 76, 47)

            Case 110 'CYANGREEN1
                Return Color.FromArgb(0, 255, 127)
            Case 111 'CYANGREEN-1
                Return Color.FromArgb(127, 255, 191)
            Case 112 'CYANGREEN2
                Return Color.FromArgb(0, 204, 102)
            Case 113 'CYANGREEN-2
                Return Color.FromArgb(102, 204, 153)
            Case 114 'CYANGREEN3
                Return Color.FromArgb(0, 153, 76)
            Case 115 'CYANGREEN-3
                Return Color.FromArgb(76, 153, 114)
            Case 116 'CYANGREEN4
                Return Color.FromArgb(0, 127, 63)
            Case 117 'CYANGREEN-4
                Return Color.FromArgb(63, 127, 95)
            Case 118 'CYANGREEN5
                Return Color.FromArgb(0, 76, 38)
            Case 119 'CYANGREEN-5
                Return Color.FromArgb(38, 76, 57)

            Case 120 'GREENSKYBLUE1
                Return Color.FromArgb(0, 255, 191)
            Case 121 'GREENSKYBLUE-1
                Return Color.FromArgb(127, 255, 223)
            Case 122 'GREENSKYBLUE2
                Return Color.FromArgb(0, 204, 153)
            Case 123 'GREENSKYBLUE-2
                Return Color.FromArgb(102, 204, 178)
            Case 124 'GREENSKYBLUE3
                Return Color.FromArgb(0, 153, 114)
            Case 125 'GREENSKYBLUE-3
                Return Color.FromArgb(76, 153, 133)
            Case 126 'GREENSKYBLUE4
                Return Color.FromArgb(0, 127, 95)
            Case 127 'GREENSKYBLUE-4
                Return Color.FromArgb(63, 127, 111)
            Case 128 'GREENSKYBLUE5
                Return Color.FromArgb(0, 76, 57)
            Case 129 'GREENSKYBLUE-5
                Return Color.FromArgb(38, 76, 66)

            ' Indices 130 to 139 are pure cyans, with green equal to blue. Index 130 has the same
            ' RGB as index 7, Color.Cyan.
            Case 130 'SKYBLUE1
                Return Color.FromArgb(0, 255, 255)
            Case 131 'SKYBLUE-1
                Return Color.FromArgb(127, 255, 255)
            Case 132 'SKYBLUE2
                Return Color.FromArgb(0, 204, 204)
            Case 133 'SKYBLUE-2
                Return Color.FromArgb(102, 204, 204)
            Case 134 'SKYBLUE3
                Return Color.FromArgb(0, 153, 153)
            Case 135 'SKYBLUE-3
                Return Color.FromArgb(76, 153, 153)
            Case 136 'SKYBLUE4
                Return Color.FromArgb(0, 127, 127)
            Case 137 'SKYBLUE-4
                Return Color.FromArgb(63, 127, 127)
            Case 138 'SKYBLUE5
                Return Color.FromArgb(0, 76, 76)
            Case 139 'SKYBLUE-5
                Return Color.FromArgb(38, 76, 76)

            ' From cyan toward blue, green falls through three quarters, one half and one quarter
            ' of the level across 140, 150 and 160. Blue stays at the level.
            Case 140 'SKYBLUEBLUE1
                Return Color.FromArgb(0, 191, 255)
            Case 141 'SKYBLUEBLUE-1
                Return Color.FromArgb(127, 223, 255)
            Case 142 'SKYBLUEBLUE2
                Return Color.FromArgb(0, 153, 204)
            Case 143 'SKYBLUEBLUE-2
                Return Color.FromArgb(102, 178, 204)
            Case 144 'SKYBLUEBLUE3
                Return Color.FromArgb(0, 114, 153)
            Case 145 'SKYBLUEBLUE-3
                Return Color.FromArgb(76, 133, 153)
            Case 146 'SKYBLUEBLUE4
                Return Color.FromArgb(0, 95, 127)
            Case 147 'SKYBLUEBLUE-4
                Return Color.FromArgb(63, 111, 127)
            Case 148 'SKYBLUEBLUE5
                Return Color.FromArgb(0, 57, 76)
            Case 149 'SKYBLUEBLUE-5
                Return Color.FromArgb(38, 66, 76)

            Case 150 'BLUESKYBLUE1
                Return Color.FromArgb(0, 127, 255)
            Case 151 'BLUESKYBLUE-1
                Return Color.FromArgb(127, 191, 255)
            Case 152 'BLUESKYBLUE2
                Return Color.FromArgb(0, 102, 204)
            Case 153 'BLUESKYBLUE-2
                Return Color.FromArgb(102, 153, 204)
            Case 154 'BLUESKYBLUE3
                Return Color.FromArgb(0, 76, 153)
            Case 155 'BLUESKYBLUE-3
                Return Color.FromArgb(76, 114, 153)
            Case 156 'BLUESKYBLUE4
                Return Color.FromArgb(0, 63, 127)
            Case 157 'BLUESKYBLUE-4
                Return Color.FromArgb(63, 95, 127)
            Case 158 'BLUESKYBLUE5
                Return Color.FromArgb(0, 38, 76)
            Case 159 'BLUESKYBLUE-5
                Return Color.FromArgb(38, 57, 76)

            Case 160 'BLUE-SKYBLUE1
                Return Color.FromArgb(0, 63, 255)
            Case 161 'BLUE-SKYBLUE-1
                Return Color.FromArgb(127, 159, 255)
            Case 162 'BLUE-SKYBLUE2
                Return Color.FromArgb(0, 51, 204)
            Case 163 'BLUE-SKYBLUE-2
                Return Color.FromArgb(102, 127, 204)
            Case 164 'BLUE-SKYBLUE3
                Return Color.FromArgb(0, 38, 153)
            Case 165 'BLUE-SKYBLUE-3
                Return Color.FromArgb(76, 95, 153)
            Case 166 'BLUE-SKYBLUE4
                Return Color.FromArgb(0, 31, 127)
            Case 167 'BLUE-SKYBLUE-4
                Return Color.FromArgb(63, 79, 127)
            Case 168 'BLUE-SKYBLUE5
                Return Color.FromArgb(0, 19, 76)
            Case 169 'BLUE-SKYBLUE-5
                Return Color.FromArgb(38, 47, 76)

            ' Indices 170 to 179 are pure blues. Their pastels raise red and green together, so
            ' 171 is (127, 127, 255).
            Case 170 'BLUE1
                Return Color.FromArgb(0, 0, 255)
            Case 171 'BLUE-1
                Return Color.FromArgb(127, 127, 255)
            Case 172 'BLUE2
                Return Color.FromArgb(0, 0, 204)
            Case 173 'BLUE-2
                Return Color.FromArgb(102, 102, 204)
            Case 174 'BLUE3
                Return Color.FromArgb(0, 0, 153)
            Case 175 'BLUE-3
                Return Color.FromArgb(76, 76, 153)
            Case 176 'BLUE4
                Return Color.FromArgb(0, 0, 127)
            Case 177 'BLUE-4
                Return Color.FromArgb(63, 63, 127)
            Case 178 'BLUE5
                Return Color.FromArgb(0, 0, 76)
            Case 179 'BLUE-5
                Return Color.FromArgb(38, 38, 76)

            ' From blue toward magenta, red rises through one quarter, one half and three quarters
            ' of the level across 180, 190 and 200.
            Case 180 'BLUEPURPLE1
                Return Color.FromArgb(63, 0, 255)
            Case 181 'BLUEPURPLE-1
                Return Color.FromArgb(159, 127, 255)
            Case 182 'BLUEPURPLE2
                Return Color.FromArgb(51, 0, 204)
            Case 183 'BLUEPURPLE-2
                Return Color.FromArgb(127, 102, 204)
            Case 184 'BLUEPURPLE3
                Return Color.FromArgb(38, 0, 153)
            Case 185 'BLUEPURPLE-3
                Return Color.FromArgb(95, 76, 153)
            Case 186 'BLUEPURPLE4
                Return Color.FromArgb(31, 0, 127)
            Case 187 'BLUEPURPLE-4
                Return Color.FromArgb(79, 63, 127)
            Case 188 'BLUEPURPLE5
                Return Color.FromArgb(19, 0, 76)
            Case 189 'BLUEPURPLE-5
                Return Color.FromArgb(47, 38, 76)

            Case 190 'PURPLEBLUE1
                Return Color.FromArgb(127, 0, 255)
            Case 191 'PURPLEBLUE-1
                Return Color.FromArgb(191, 127, 255)
            Case 192 'PURPLEBLUE2
                Return Color.FromArgb(102, 0, 204)
            Case 193 'PURPLEBLUE-2
                Return Color.FromArgb(153, 102, 204)
            Case 194 'PURPLEBLUE3
                Return Color.FromArgb(76, 0, 153)
            Case 195 'PURPLEBLUE-3
                Return Color.FromArgb(114, 76, 153)
            Case 196 'PURPLEBLUE4
                Return Color.FromArgb(63, 0, 127)
            Case 197 'PURPLEBLUE-4
                Return Color.FromArgb(95, 63, 127)
            Case 198 'PURPLEBLUE5
                Return Color.FromArgb(38, 0, 76)
            Case 199 'PURPLEBLUE-5
                Return Color.FromArgb(57, 38, 76)

            ' The 200 run follows the same pure and pastel pairing as every other family, despite
            ' its numbered labels. Even indices are pure, such as 202 at (153, 0, 204), and odd
            ' indices are their pastels, such as 203 at (178, 102, 204).
            Case 200 ' INK PURPLE
                Return Color.FromArgb(191, 0, 255)
            Case 201 'INK PURPLE1
                Return Color.FromArgb(223, 127, 255)
            Case 202 'INK PURPLE2
                Return Color.FromArgb(153, 0, 204)
            Case 203 'INK PURPLE3
                Return Color.FromArgb(178, 102, 204)
            Case 204 'INK PURPLE4
                Return Color.FromArgb(114, 0, 153)
            Case 205 'INK PURPLE5
                Return Color.FromArgb(133, 76, 153)
            Case 206 'INK PURPLE6
                Return Color.FromArgb(95, 0, 127)
            Case 207 'INK PURPLE7
                Return Color.FromArgb(111, 63, 127)
            Case 208 'INK PURPLE8
                Return Color.FromArgb(57, 0, 76)
            Case 209 'INK PURPLE9
                Return Color.FromArgb(66, 38, 76)

            ' Indices 210 to 219 are pure magentas, with red equal to blue. Index 210 has the same
            ' RGB as index 6, Color.Magenta. The unlabelled runs that follow keep the same pure
            ' and pastel layout.
            Case 210 'PURPLERED
                Return Color.FromArgb(255, 0, 255)
            Case 211
                Return Color.FromArgb(255, 127, 255)
            Case 212
                Return Color.FromArgb(204, 0, 204)
            Case 213
                Return Color.FromArgb(204, 102, 204)
            Case 214
                Return Color.FromArgb(153, 0, 153)
            Case 215
                Return Color.FromArgb(153, 76, 153)
            Case 216
                Return Color.FromArgb(127, 0, 127)
            Case 217
                Return Color.FromArgb(127, 63, 127)
            Case 218
                Return Color.FromArgb(76, 0, 76)
            Case 219
                Return Color.FromArgb(76, 38, 76)

            ' From magenta back toward red, blue falls through three quarters (191), one half (127
            ' at 230) and one quarter (63 at 240) of the level.
            Case 220
                Return Color.FromArgb(255, 0, 191)
            Case 221
                Return Color.FromArgb(255, 127, 223)
            Case 222
                Return Color.FromArgb(204, 0, 153)
            Case 223
                Return Color.FromArgb(204, 102, 178)
            Case 224
                Return Color.FromArgb(153, 0, 114)
            Case 225
                Return Color.FromArgb(153, 76, 133)
            Case 226
                Return Color.FromArgb(127, 0, 95)
            Case 227
                Return Color.FromArgb(127, 63, 111)
            Case 228
                Return Color.FromArgb(76, 0, 57)
            Case 229
                Return Color.FromArgb(76, 38, 66)

            Case 230
                Return Color.FromArgb(255, 0, 127)
            Case 231
                Return Color.FromArgb(255, 127, 191)
            Case 232
                Return Color.FromArgb(204, 0, 102)
            Case 233
                Return Color.FromArgb(204, 102, 153)
            Case 234
                Return Color.FromArgb(153, 0, 76)
            Case 235
                Return Color.FromArgb(153, 76, 114)
            Case 236
                Return Color.FromArgb(127, 0, 63)
            Case 237
                Return Color.FromArgb(127, 63, 95)
            Case 238
                Return Color.FromArgb(76, 0, 38)
            Case 239
                Return Color.FromArgb(76, 38, 57)

            ' This is the last hue family, one quarter step short of red. The next step round the
            ' circle would be index 10's (255, 0, 0), so 24 families cover the full hue circle.
            Case 240
                Return Color.FromArgb(255, 0, 63)
            Case 241
                Return Color.FromArgb(255, 127, 159)
            Case 242
                Return Color.FromArgb(204, 0, 51)
            Case 243
                Return Color.FromArgb(204, 102, 127)
            Case 244
                Return Color.FromArgb(153, 0, 38)
            Case 245
                Return Color.FromArgb(153, 76, 95)
            Case 246
                Return Color.FromArgb(127, 0, 31)
            Case 247
                Return Color.FromArgb(127, 63, 79)
            Case 248
                Return Color.FromArgb(76, 0, 19)
            Case 249
                Return Color.FromArgb(76, 38, 47)

            ' Indices 250 to 255 form a six-step gray ramp. Normal mode runs 51, 91, 132, 173, 214
            ' and 255, about 41 apart. BW mode shifts every step darker to 0, 45, 91, 137, 183 and
            ' 229, about 46 apart.
            Case 250
                If BW_MODE = False Then
                    Return Color.FromArgb(51, 51, 51)
                Else
                    Return Color.FromArgb(0, 0, 0)
                End If


            Case 251 'white GRAY 2
                If BW_MODE = False Then
                    Return Color.FromArgb(91, 91, 91)
                Else
                    Return Color.FromArgb(45, 45, 45)
                End If

            ' In BW mode each gray takes roughly the value the step below had in normal mode. For
            ' example, index 252 gives 91 here, which index 251 gives in normal mode.
            Case 252 'white GRAY 3
                If BW_MODE = False Then
                    Return Color.FromArgb(132, 132, 132)
                Else
                    Return Color.FromArgb(91, 91, 91)
                End If

            Case 253 'white GRAY 4
                If BW_MODE = False Then
                    Return Color.FromArgb(173, 173, 173)
                Else
                    Return Color.FromArgb(137, 137, 137)
                End If

            Case 254 'ltwhite GARY 2
                If BW_MODE = False Then
                    Return Color.FromArgb(214, 214, 214)
                Else
                    Return Color.FromArgb(183, 183, 183)
                End If

            ' In normal mode index 255 is white by RGB. It is built with FromArgb, so it does not
            ' test equal to the named Color.White that index 1 returns.
            Case 255 'ltwhite GRAY 3
                If BW_MODE = False Then
                    Return Color.FromArgb(255, 255, 255)
                Else
                    Return Color.FromArgb(229, 229, 229)
                End If

            ' Indices 256 to 263 are user colours. Each reads key ColorN from section UserColor,
            ' where N is the index minus 255, so 256 reads Color1 and 263 reads Color8.
            Case 256

                ' The default argument "" is what comes back when the section or key is absent,
                ' which sends that case down the empty-value branch.
                Dim FindStr As String = cIniFile.GetINIString("UserColor", "Color1", G_COLOR_INI, "")

                ' In Visual Basic, comparing a string with "" is also True when the string is
                ' Nothing. A null result from the INI reader therefore takes this white-or-black
                ' branch rather than failing in Split.
                If FindStr = "" Then
                    If BW_MODE = False Then
                        Return Color.White
                    Else
                        Return Color.Black
                    End If
                Else

                    ' The stored value is expected as three integers separated by single spaces,
                    ' such as "255 128 0". A double space or a leading space produces an empty
                    ' element, so CInt fails on it and the catch path returns the fallback colour.
                    Dim split As String() = FindStr.Split(New Char() {" "c})
                    Dim Get_R As Integer
                    Dim Get_G As Integer
                    Dim Get_B As Integer

                    Try

                        ' CInt accepts numeric text and rounds non-integers, so "12.6" becomes 13.
                        ' Text that is not numeric throws. Fewer than three parts throws an index
                        ' error. Parts after the third are ignored, so "10 20 30 40" gives (10,
                        ' 20, 30).
                        Get_R = CInt(split(0))
                        Get_G = CInt(split(1))
                        Get_B = CInt(split(2))

                        ' The three-argument FromArgb makes a fully opaque colour. It throws when
                        ' any component lies outside 0 to 255, so "300 0 0" also ends in the catch
                        ' below.
                        Return Color.FromArgb(Get_R, Get_G, Get_B)

                    Catch ex As Exception
                        ' Every failure in the try block lands here: a bad number, a missing part
                        ' or an out-of-range component. Each one gives the same white-or-black
                        ' result as an empty entry, so a malformed entry looks exactly like an
                        ' unset one.
                        If BW_MODE = False Then
                            Return Color.White
                        Else
                            Return Color.Black
                        End If
                    End Try
                End If

            ' Same read-parse-fallback sequence as index 256, for key Color2.
            Case 257

                ' The file is read again each time this index is looked up. No parsed value is
                ' cached between calls.
                Dim FindStr As String = cIniFile.GetINIString("UserColor", "Color2", G_COLOR_INI, "")

                If FindStr = "" Then
                    If BW_MODE = False Then
                        Return Color.White
                    Else
                        Return Color.Black
                    End If
                Else

                    Dim split As String() = FindStr.Split(New Char() {" "c})
                    Dim Get_R As Integer
                    Dim Get_G As Integer
                    Dim Get_B As Integer

                    Try

                        Get_R = CInt(split(0))
                        Get_G = CInt(split(1))
                        Get_B = CInt(split(2))

                        Return Color.FromArgb(Get_R, Get_G, Get_B)

                    Catch ex As Exception
                        If BW_MODE = False Then
                            Return Color.White
                        Else
                            Return Color.Black
                        End If
                    End Try
                End If


            ' Same sequence for key Color3.
            Case 258

                Dim FindStr As String = cIniFile.GetINIString("UserColor", "Color3", G_COLOR_INI, "")

                If FindStr = "" Then
                    If BW_MODE = False Then
                        Return Color.White
                    Else
                        Return Color.Black
                    End If
                Else

                    Dim split As String() = FindStr.Split(New Char() {" "c})
                    Dim Get_R As Integer
                    Dim Get_G As Integer
                    Dim Get_B As Integer

                    Try

                        Get_R = CInt(split(0))
                        Get_G = CInt(split(1))
                        Get_B = CInt(split(2))

                        Return Color.FromArgb(Get_R, Get_G, Get_B)

                    Catch ex As Exception
                        If BW_MODE = False Then
                            Return Color.White
                        Else
                            Return Color.Black
                        End If
                    End Try
                End If

            ' Same sequence for key Color4.
            Case 259

                Dim FindStr As String = cIniFile.GetINIString("UserColor", "Color4", G_COLOR_INI, "")

                If FindStr = "" Then
                    If BW_MODE = False Then
                        Return Color.White
                    Else
                        Return Color.Black
                    End If
                Else

                    Dim split As String() = FindStr.Split(New Char() {" "c})
                    Dim Get_R As Integer
                    Dim Get_G As Integer
                    Dim Get_B As Integer

                    Try

                        Get_R = CInt(split(0))
                        Get_G = CInt(split(1))
                        Get_B = CInt(split(2))

                        Return Color.FromArgb(Get_R, Get_G, Get_B)

                    Catch ex As Exception
                        If BW_MODE = False Then
                            Return Color.White
                        Else
                            Return Color.Black
                        End If
                    End Try
                End If

            ' Same sequence for key Color5.
            Case 260

                Dim FindStr As String = cIniFile.GetINIString("UserColor", "Color5", G_COLOR_INI, "")

                If FindStr = "" Then
                    If BW_MODE = False Then
                        Return Color.White
                    Else
                        Return Color.Black
                    End If
                Else

                    Dim split As String() = FindStr.Split(New Char() {" "c})
                    Dim Get_R As Integer
                    Dim Get_G As Integer
                    Dim Get_B As Integer

                    Try

                        Get_R = CInt(split(0))
                        Get_G = CInt(split(1))
                        Get_B = CInt(split(2))

                        Return Color.FromArgb(Get_R, Get_G, Get_B)

                    Catch ex As Exception
                        If BW_MODE = False Then
                            Return Color.White
                        Else
                            Return Color.Black
                        End If
                    End Try
                End If

            ' Same sequence for key Color6.
            Case 261

                Dim FindStr As String = cIniFile.GetINIString("UserColor", "Color6", G_COLOR_INI, "")

                If FindStr = "" Then
                    If BW_MODE = False Then
                        Return Color.White
                    Else
                        Return Color.Black
                    End If
                Else

                    Dim split As String() = FindStr.Split(New Char() {" "c})
                    Dim Get_R As Integer
                    Dim Get_G As Integer
                    Dim Get_B As Integer

                    Try

                        Get_R = CInt(split(0))
                        Get_G = CInt(split(1))
                        Get_B = CInt(split(2))

                        Return Color.FromArgb(Get_R, Get_G, Get_B)

                    Catch ex As Exception
                        If BW_MODE = False Then
                            Return Color.White
                        Else
                            Return Color.Black
                        End If
                    End Try
                End If

            ' Same sequence for key Color7.
            Case 262

                Dim FindStr As String = cIniFile.GetINIString("UserColor", "Color7", G_COLOR_INI, "")

                If FindStr = "" Then
                    If BW_MODE = False Then
                        Return Color.White
                    Else
                        Return Color.Black
                    End If
                Else

                    Dim split As String() = FindStr.Split(New Char() {" "c})
                    Dim Get_R As Integer
                    Dim Get_G As Integer
                    Dim Get_B As Integer

                    Try

                        Get_R = CInt(split(0))
                        Get_G = CInt(split(1))
                        Get_B = CInt(split(2))

                        Return Color.FromArgb(Get_R, Get_G, Get_B)

                    Catch ex As Exception
                        If BW_MODE = False Then
                            Return Color.White
                        Else
                            Return Color.Black
                        End If
                    End Try
                End If

            ' Same sequence for key Color8, the last user slot. Index 264 and above fall to Case
            ' Else.
            Case 263

                Dim FindStr As String = cIniFile.GetINIString("UserColor", "Color8", G_COLOR_INI, "")

                If FindStr = "" Then
                    If BW_MODE = False Then
                        Return Color.White
                    Else
                        Return Color.Black
                    End If
                Else

                    Dim split As String() = FindStr.Split(New Char() {" "c})
                    Dim Get_R As Integer
                    Dim Get_G As Integer
                    Dim Get_B As Integer

                    Try

                        Get_R = CInt(split(0))
                        Get_G = CInt(split(1))
                        Get_B = CInt(split(2))

                        Return Color.FromArgb(Get_R, Get_G, Get_B)

                    Catch ex As Exception
                        If BW_MODE = False Then
                            Return Color.White
                        Else
                            Return Color.Black
                        End If
                    End Try
                End If

            ' Since 1 to 263 are all covered, this catches only zero, negative indices and
            ' anything from 264 up. It returns the same white-or-black pair as index 1.
            Case Else
                If BW_MODE = False Then
                    Return Color.White
                Else
                    Return Color.Black
                End If

        End Select

    End Function


End Class
