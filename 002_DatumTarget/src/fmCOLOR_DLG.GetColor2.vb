' Turns a colour number into a System.Drawing.Color for the fmCOLOR_DLG form, using one large
' Select Case in GET_COLOR2. Numbers 1 to 255 are fixed. They hold a few basic colours and greys,
' then 24 hue groups of ten shades each, then a grey ramp. Numbers 256 to 263 are read from the
' UserColor section of the INI file named by G_COLOR_INI through cIniFile, on every call. BW_MODE
' is read on each call; when it is True, case 1 and the fallbacks give black instead of white, and
' the 250 to 255 greys come out darker. Nothing is cached, so a change to BW_MODE or to the INI
' file shows in the very next result.
Option Strict Off
Option Explicit On

Partial Public Class fmCOLOR_DLG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the colour for C_NO by assigning to the function name in exactly one branch of the
    ''' Select below. Valid numbers run from 1 to 263. Any other Integer, including 0 and negatives,
    ''' reaches Case Else and gets the same white-or-black fallback as case 1. Only the parsing in
    ''' cases 256 to 263 sits inside Try, so an exception raised by the INI read itself is not
    ''' caught here.
    ''' </summary>
    Function GET_COLOR2(ByVal C_NO As Integer) As System.Drawing.Color

        GET_COLOR2 = System.Drawing.Color.White 'ﾃﾞﾌｫﾙﾄ ﾎﾜｲﾄ

        ' Layout of the cases: 1 is the background-style white or black; 2 to 9 are basic colours
        ' and two greys; 10 to 249 are 24 hue groups of ten; 250 to 255 are greys that depend on
        ' BW_MODE; 256 to 263 are user colours from the INI file.
        Select Case C_NO
            Case 1

                ' BW_MODE is compared with False, so any True value selects black. The fallback
                ' branches further down use this same white-or-black pair, so case 1 and invalid
                ' input look the same.
                If BW_MODE = False Then
                    GET_COLOR2 = System.Drawing.Color.White 'ﾎﾜｲﾄ
                Else
                    GET_COLOR2 = System.Drawing.Color.Black
                End If

            ' Cases 2 to 7 return named System.Drawing colours. Color.Equals treats a named colour
            ' as different from a FromArgb colour with the same channels. For example, case 2
            ' gives Color.Red, which does not Equal case 10's FromArgb(255, 0, 0), although their
            ' ToArgb values match.
            Case 2
                GET_COLOR2 = System.Drawing.Color.Red           '赤
            Case 3
                GET_COLOR2 = System.Drawing.Color.Lime          '緑
            Case 4
                GET_COLOR2 = System.Drawing.Color.Yellow        '黄
            Case 5
                GET_COLOR2 = System.Drawing.Color.Blue          '青
            Case 6
                GET_COLOR2 = System.Drawing.Color.Magenta       '紫
            Case 7
                GET_COLOR2 = System.Drawing.Color.Cyan          'ｼｱﾝ

            ' These two greys stay the same in both modes, unlike the 250 to 255 ramp further
            ' down.
            Case 8
                GET_COLOR2 = System.Drawing.Color.FromArgb(128, 128, 128)   '50%灰色
            Case 9
                GET_COLOR2 = System.Drawing.Color.FromArgb(192, 192, 192)   '25%灰色
            ' Every group from 10 to 240 follows one pattern. The even offsets 0, 2, 4, 6 and 8
            ' hold the group's full hue at brightness about 255, 204, 153, 127 and 76, which is
            ' 100, 80, 60, 50 and 30 percent. Each odd offset is the shade just before it with
            ' every channel moved halfway toward its largest channel.
            Case 10
                GET_COLOR2 = System.Drawing.Color.FromArgb(255, 0, 0)       '赤
            Case 11
                ' Worked odd shade: case 10 is (255, 0, 0); the zero channels move halfway to 255,
                ' giving about 127, so case 11 is (255, 127, 127).
                GET_COLOR2 = System.Drawing.Color.FromArgb(255, 127, 127)
            Case 12
                ' Worked even shade: 80 percent of case 10's 255 is 204, giving (204, 0, 0); case
                ' 13 then lifts its zero channels halfway to 204, giving 102.
                GET_COLOR2 = System.Drawing.Color.FromArgb(204, 0, 0)
            Case 13
                GET_COLOR2 = System.Drawing.Color.FromArgb(204, 102, 102)
            Case 14
                GET_COLOR2 = System.Drawing.Color.FromArgb(153, 0, 0)
            Case 15
                GET_COLOR2 = System.Drawing.Color.FromArgb(153, 76, 76)
            Case 16
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 0, 0)
            Case 17
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 63, 63)
            Case 18
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 0, 0)
            Case 19
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 38, 38)

            ' From here each group turns the hue a fixed step by moving one channel by about 63.
            ' Here green rises from 0 to 63 while red stays at its maximum. The 24 groups from 10
            ' to 240 together make one full turn of the colour wheel.
            Case 20
                GET_COLOR2 = System.Drawing.Color.FromArgb(255, 63, 0)      '橙
            Case 21
                ' Halfway rule with a non-zero channel: green 63 moves halfway toward 255, so 63 +
                ' 96 = 159, and blue 0 becomes about 127.
                GET_COLOR2 = System.Drawing.Color.FromArgb(255, 159, 127)
            Case 22
                ' 80 percent of (255, 63, 0) is about (204, 50, 0); the table stores 51, so a
                ' shade can differ by one from a plain computed value.
                GET_COLOR2 = System.Drawing.Color.FromArgb(204, 51, 0)
            Case 23
                GET_COLOR2 = System.Drawing.Color.FromArgb(204, 127, 102)
            Case 24
                GET_COLOR2 = System.Drawing.Color.FromArgb(153, 38, 0)
            Case 25
                GET_COLOR2 = System.Drawing.Color.FromArgb(153, 95, 76)
            Case 26
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 31, 0)
            Case 27
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 79, 63)
            Case 28
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 19, 0)
            Case 29
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 47, 38)

            ' Green rises to 127, half of red, which gives an orange hue.
            Case 30
                GET_COLOR2 = System.Drawing.Color.FromArgb(255, 127, 0)     'オレンジ
            Case 31
                GET_COLOR2 = System.Drawing.Color.FromArgb(255, 191, 127)
            Case 32
                GET_COLOR2 = System.Drawing.Color.FromArgb(204, 102, 0)
            Case 33
                GET_COLOR2 = System.Drawing.Color.FromArgb(204, 153, 102)
            Case 34
                GET_COLOR2 = System.Drawing.Color.FromArgb(153, 76, 0)
            Case 35
                GET_COLOR2 = System.Drawing.Color.FromArgb(153, 114, 76)
            Case 36
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 63, 0)
            Case 37
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 95, 63)
            Case 38
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 38, 0)
            Case 39
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 57, 38)

            ' Green rises to 191, three quarters of red.
            Case 40
                GET_COLOR2 = System.Drawing.Color.FromArgb(255, 191, 0)     '黄橙
            Case 41
                GET_COLOR2 = System.Drawing.Color.FromArgb(255, 223, 127)
            Case 42
                GET_COLOR2 = System.Drawing.Color.FromArgb(204, 153, 0)
            Case 43
                GET_COLOR2 = System.Drawing.Color.FromArgb(204, 178, 102)
            Case 44
                GET_COLOR2 = System.Drawing.Color.FromArgb(153, 114, 0)
            Case 45
                GET_COLOR2 = System.Drawing.Color.FromArgb(153, 133, 76)
            Case 46
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 95, 0)
            Case 47
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 111, 63)
            Case 48
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 57, 0)
            Case 49
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 66, 38)

            ' Red and green are both at maximum here. This is the same RGB as case 4's named
            ' Yellow, so in the odd shades only blue is lifted halfway.
            Case 50
                GET_COLOR2 = System.Drawing.Color.FromArgb(255, 255, 0)     '黄
            Case 51
                GET_COLOR2 = System.Drawing.Color.FromArgb(255, 255, 127)
            Case 52
                GET_COLOR2 = System.Drawing.Color.FromArgb(204, 204, 0)
            Case 53
                GET_COLOR2 = System.Drawing.Color.FromArgb(204, 204, 102)
            Case 54
                GET_COLOR2 = System.Drawing.Color.FromArgb(153, 153, 0)
            Case 55
                GET_COLOR2 = System.Drawing.Color.FromArgb(153, 153, 76)
            Case 56
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 127, 0)
            Case 57
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 127, 63)
            Case 58
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 76, 0)
            Case 59
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 76, 38)

            ' From here red falls by about 63 per group while green stays at its maximum.
            Case 60
                GET_COLOR2 = System.Drawing.Color.FromArgb(191, 255, 0)     '黄緑
            Case 61
                GET_COLOR2 = System.Drawing.Color.FromArgb(223, 255, 127)
            Case 62
                GET_COLOR2 = System.Drawing.Color.FromArgb(153, 204, 0)
            Case 63
                GET_COLOR2 = System.Drawing.Color.FromArgb(178, 204, 102)
            Case 64
                GET_COLOR2 = System.Drawing.Color.FromArgb(114, 153, 0)
            Case 65
                GET_COLOR2 = System.Drawing.Color.FromArgb(133, 153, 76)
            Case 66
                GET_COLOR2 = System.Drawing.Color.FromArgb(95, 127, 0)
            Case 67
                GET_COLOR2 = System.Drawing.Color.FromArgb(111, 127, 63)
            Case 68
                GET_COLOR2 = System.Drawing.Color.FromArgb(57, 76, 0)
            Case 69
                GET_COLOR2 = System.Drawing.Color.FromArgb(66, 76, 38)

            ' Red is down to 127, half of green.
            Case 70
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 255, 0)     'ｳﾞｪﾙﾄﾞ
            Case 71
                GET_COLOR2 = System.Drawing.Color.FromArgb(191, 255, 127)
            Case 72
                GET_COLOR2 = System.Drawing.Color.FromArgb(102, 204, 0)
            Case 73
                GET_COLOR2 = System.Drawing.Color.FromArgb(153, 204, 102)
            Case 74
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 153, 0)
            Case 75
                GET_COLOR2 = System.Drawing.Color.FromArgb(114, 153, 76)
            Case 76
                GET_COLOR2 = System.Drawing.Color.FromArgb(63, 127, 0)
            Case 77
                GET_COLOR2 = System.Drawing.Color.FromArgb(95, 127, 63)
            Case 78
                GET_COLOR2 = System.Drawing.Color.FromArgb(38, 76, 0)
            Case 79
                GET_COLOR2 = System.Drawing.Color.FromArgb(57, 76, 38)

            ' Red is down to 63; one more step removes it.
            Case 80
                GET_COLOR2 = System.Drawing.Color.FromArgb(63, 255, 0)      '黄緑
            Case 81
                GET_COLOR2 = System.Drawing.Color.FromArgb(159, 255, 127)
            Case 82
                GET_COLOR2 = System.Drawing.Color.FromArgb(51, 204, 0)
            Case 83
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 204, 102)
            Case 84
                GET_COLOR2 = System.Drawing.Color.FromArgb(38, 153, 0)
            Case 85
                GET_COLOR2 = System.Drawing.Color.FromArgb(95, 153, 76)
            Case 86
                GET_COLOR2 = System.Drawing.Color.FromArgb(31, 127, 0)
            Case 87
                GET_COLOR2 = System.Drawing.Color.FromArgb(79, 127, 63)
            Case 88
                GET_COLOR2 = System.Drawing.Color.FromArgb(19, 76, 0)
            Case 89
                GET_COLOR2 = System.Drawing.Color.FromArgb(47, 76, 38)

            ' Pure green, the same RGB as case 3's named Lime. The odd shades lift red and blue
            ' together.
            Case 90
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 255, 0)       '緑
            Case 91
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 255, 127)
            Case 92
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 204, 0)
            Case 93
                GET_COLOR2 = System.Drawing.Color.FromArgb(102, 204, 102)
            Case 94
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 153, 0)
            Case 95
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 153, 76)
            Case 96
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 127, 0)
            Case 97
                GET_COLOR2 = System.Drawing.Color.FromArgb(63, 127, 63)
            Case 98
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 76, 0)
            Case 99
                GET_COLOR2 = System.Drawing.Color.FromArgb(38, 76, 38)

            ' Blue starts rising by about 63 per group with green held at its maximum.
            Case 100
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 255, 63)      '緑
            Case 101
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 255, 159)
            Case 102
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 204, 51)
            Case 103
                GET_COLOR2 = System.Drawing.Color.FromArgb(102, 204, 127)
            Case 104
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 153, 38)
            Case 105
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 153, 95)
            Case 106
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 127, 31)
            Case 107
                GET_COLOR2 = System.Drawing.Color.FromArgb(63, 127, 79)
            Case 108
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 76, 19)
            Case 109
                GET_COLOR2 = System.Drawing.Color.FromArgb(38, 76, 47)

            ' Blue reaches 127, half of green.
            Case 110
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 255, 127)     'スプリング緑
            Case 111
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 255, 191)
            Case 112
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 204, 102)
            Case 113
                GET_COLOR2 = System.Drawing.Color.FromArgb(102, 204, 153)
            Case 114
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 153, 76)
            Case 115
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 153, 114)
            Case 116
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 127, 63)
            Case 117
                GET_COLOR2 = System.Drawing.Color.FromArgb(63, 127, 95)
            Case 118
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 76, 38)
            Case 119
                GET_COLOR2 = System.Drawing.Color.FromArgb(38, 76, 57)

            ' Blue reaches 191, three quarters of green.
            Case 120
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 255, 191)     '水色
            Case 121
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 255, 223)
            Case 122
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 204, 153)
            Case 123
                GET_COLOR2 = System.Drawing.Color.FromArgb(102, 204, 178)
            Case 124
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 153, 114)
            Case 125
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 153, 133)
            Case 126
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 127, 95)
            Case 127
                GET_COLOR2 = System.Drawing.Color.FromArgb(63, 127, 111)
            Case 128
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 76, 57)
            Case 129
                GET_COLOR2 = System.Drawing.Color.FromArgb(38, 76, 66)

            ' Green and blue are both at maximum, the same RGB as case 7's named Cyan.
            Case 130
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 255, 255)     '水色
            Case 131
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 255, 255)
            Case 132
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 204, 204)
            Case 133
                GET_COLOR2 = System.Drawing.Color.FromArgb(102, 204, 204)
            Case 134
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 153, 153)
            Case 135
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 153, 153)
            Case 136
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 127, 127)
            Case 137
                GET_COLOR2 = System.Drawing.Color.FromArgb(63, 127, 127)
            Case 138
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 76, 76)
            Case 139
                GET_COLOR2 = System.Drawing.Color.FromArgb(38, 76, 76)

            ' Green now falls by about 63 per group while blue stays at its maximum.
            Case 140
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 191, 255)     'ｽｶｲﾌﾞﾙｰ
            Case 141
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 223, 255)
            Case 142
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 153, 204)
            Case 143
                GET_COLOR2 = System.Drawing.Color.FromArgb(102, 178, 204)
            Case 144
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 114, 153)
            Case 145
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 133, 153)
            Case 146
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 95, 127)
            Case 147
                GET_COLOR2 = System.Drawing.Color.FromArgb(63, 111, 127)
            Case 148
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 57, 76)
            Case 149
                GET_COLOR2 = System.Drawing.Color.FromArgb(38, 66, 76)

            ' Green is down to 127, half of blue.
            Case 150
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 127, 255)     'ｽｶｲﾌﾞﾙｰ
            Case 151
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 191, 255)
            Case 152
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 102, 204)
            Case 153
                GET_COLOR2 = System.Drawing.Color.FromArgb(102, 153, 204)
            Case 154
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 76, 153)
            Case 155
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 114, 153)
            Case 156
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 63, 127)
            Case 157
                GET_COLOR2 = System.Drawing.Color.FromArgb(63, 95, 127)
            Case 158
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 38, 76)
            Case 159
                GET_COLOR2 = System.Drawing.Color.FromArgb(38, 57, 76)

            ' Green is down to 63.
            Case 160
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 63, 255)      '青
            Case 161
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 159, 255)
            Case 162
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 51, 204)
            Case 163
                GET_COLOR2 = System.Drawing.Color.FromArgb(102, 127, 204)
            Case 164
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 38, 153)
            Case 165
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 95, 153)
            Case 166
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 31, 127)
            Case 167
                GET_COLOR2 = System.Drawing.Color.FromArgb(63, 79, 127)
            Case 168
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 19, 76)
            Case 169
                GET_COLOR2 = System.Drawing.Color.FromArgb(38, 47, 76)

            ' Pure blue, the same RGB as case 5's named Blue. The odd shades lift red and green
            ' equally.
            Case 170
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 0, 255)       'ﾌﾞﾙｰ
            Case 171
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 127, 255)
            Case 172
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 0, 204)
            Case 173
                GET_COLOR2 = System.Drawing.Color.FromArgb(102, 102, 204)
            Case 174
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 0, 153)
            Case 175
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 76, 153)
            Case 176
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 0, 127)
            Case 177
                GET_COLOR2 = System.Drawing.Color.FromArgb(63, 63, 127)
            Case 178
                GET_COLOR2 = System.Drawing.Color.FromArgb(0, 0, 76)
            Case 179
                GET_COLOR2 = System.Drawing.Color.FromArgb(38, 38, 76)

            ' Red starts rising by about 63 per group with blue held at its maximum.
            Case 180
                GET_COLOR2 = System.Drawing.Color.FromArgb(63, 0, 255)      '青
            Case 181
                GET_COLOR2 = System.Drawing.Color.FromArgb(159, 127, 255)
            Case 182
                GET_COLOR2 = System.Drawing.Color.FromArgb(51, 0, 204)
            Case 183
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 102, 204)
            Case 184
                GET_COLOR2 = System.Drawing.Color.FromArgb(38, 0, 153)
            Case 185
                GET_COLOR2 = System.Drawing.Color.FromArgb(95, 76, 153)
            Case 186
                GET_COLOR2 = System.Drawing.Color.FromArgb(31, 0, 127)
            Case 187
                GET_COLOR2 = System.Drawing.Color.FromArgb(79, 63, 127)
            Case 188
                GET_COLOR2 = System.Drawing.Color.FromArgb(19, 0, 76)
            Case 189
                GET_COLOR2 = System.Drawing.Color.FromArgb(47, 38, 76)

            ' Red reaches 127, half of blue.
            Case 190
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 0, 255)     '青紫
            Case 191
                GET_COLOR2 = System.Drawing.Color.FromArgb(191, 127, 255)
            Case 192
                GET_COLOR2 = System.Drawing.Color.FromArgb(102, 0, 204)
            Case 193
                GET_COLOR2 = System.Drawing.Color.FromArgb(153, 102, 204)
            Case 194
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 0, 153)
            Case 195
                GET_COLOR2 = System.Drawing.Color.FromArgb(114, 76, 153)
            Case 196
                GET_COLOR2 = System.Drawing.Color.FromArgb(63, 0, 127)
            Case 197
                GET_COLOR2 = System.Drawing.Color.FromArgb(95, 63, 127)
            Case 198
                GET_COLOR2 = System.Drawing.Color.FromArgb(38, 0, 76)
            Case 199
                GET_COLOR2 = System.Drawing.Color.FromArgb(57, 38, 76)

            ' Red reaches 191, three quarters of blue.
            Case 200
                GET_COLOR2 = System.Drawing.Color.FromArgb(191, 0, 255)     'ﾊﾞｲｵﾚｯﾄ
            Case 201
                GET_COLOR2 = System.Drawing.Color.FromArgb(223, 127, 255)
            Case 202
                GET_COLOR2 = System.Drawing.Color.FromArgb(153, 0, 204)
            Case 203
                GET_COLOR2 = System.Drawing.Color.FromArgb(178, 102, 204)
            Case 204
                GET_COLOR2 = System.Drawing.Color.FromArgb(114, 0, 153)
            Case 205
                GET_COLOR2 = System.Drawing.Color.FromArgb(133, 76, 153)
            Case 206
                GET_COLOR2 = System.Drawing.Color.FromArgb(95, 0, 127)
            Case 207
                GET_COLOR2 = System.Drawing.Color.FromArgb(111, 63, 127)
            Case 208
                GET_COLOR2 = System.Drawing.Color.FromArgb(57, 0, 76)
            Case 209
                GET_COLOR2 = System.Drawing.Color.FromArgb(66, 38, 76)

            ' Red and blue are both at maximum, the same RGB as case 6's named Magenta.
            Case 210
                GET_COLOR2 = System.Drawing.Color.FromArgb(255, 0, 255)     'ﾏｾﾞﾝﾀ
            Case 211
                GET_COLOR2 = System.Drawing.Color.FromArgb(255, 127, 255)
            Case 212
                GET_COLOR2 = System.Drawing.Color.FromArgb(204, 0, 204)
            Case 213
                GET_COLOR2 = System.Drawing.Color.FromArgb(204, 102, 204)
            Case 214
                GET_COLOR2 = System.Drawing.Color.FromArgb(153, 0, 153)
            Case 215
                GET_COLOR2 = System.Drawing.Color.FromArgb(153, 76, 153)
            Case 216
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 0, 127)
            Case 217
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 63, 127)
            Case 218
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 0, 76)
            Case 219
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 38, 76)

            ' Blue now falls by about 63 per group while red stays at its maximum.
            Case 220
                GET_COLOR2 = System.Drawing.Color.FromArgb(255, 0, 191)     'ﾏｾﾞﾝﾀ
            Case 221
                GET_COLOR2 = System.Drawing.Color.FromArgb(255, 127, 223)
            Case 222
                GET_COLOR2 = System.Drawing.Color.FromArgb(204, 0, 153)
            Case 223
                GET_COLOR2 = System.Drawing.Color.FromArgb(204, 102, 178)
            Case 224
                GET_COLOR2 = System.Drawing.Color.FromArgb(153, 0, 114)
            Case 225
                GET_COLOR2 = System.Drawing.Color.FromArgb(153, 76, 133)
            Case 226
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 0, 95)
            Case 227
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 63, 111)
            Case 228
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 0, 57)
            Case 229
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 38, 66)

            ' Blue is down to 127, half of red.
            Case 230
                GET_COLOR2 = System.Drawing.Color.FromArgb(255, 0, 127)     '赤紫
            Case 231
                GET_COLOR2 = System.Drawing.Color.FromArgb(255, 127, 191)
            Case 232
                GET_COLOR2 = System.Drawing.Color.FromArgb(204, 0, 102)
            Case 233
                GET_COLOR2 = System.Drawing.Color.FromArgb(204, 102, 153)
            Case 234
                GET_COLOR2 = System.Drawing.Color.FromArgb(153, 0, 76)
            Case 235
                GET_COLOR2 = System.Drawing.Color.FromArgb(153, 76, 114)
            Case 236
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 0, 63)
            Case 237
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 63, 95)
            Case 238
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 0, 38)
            Case 239
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 38, 57)

            ' Blue is down to 63. This is the last hue group; one more step would return to case
            ' 10's pure red, but 250 begins the grey ramp instead.
            Case 240
                GET_COLOR2 = System.Drawing.Color.FromArgb(255, 0, 63)      '赤
            Case 241
                GET_COLOR2 = System.Drawing.Color.FromArgb(255, 127, 159)
            Case 242
                GET_COLOR2 = System.Drawing.Color.FromArgb(204, 0, 51)
            Case 243
                GET_COLOR2 = System.Drawing.Color.FromArgb(204, 102, 127)
            Case 244
                GET_COLOR2 = System.Drawing.Color.FromArgb(153, 0, 38)
            Case 245
                GET_COLOR2 = System.Drawing.Color.FromArgb(153, 76, 95)
            Case 246
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 0, 31)
            Case 247
                GET_COLOR2 = System.Drawing.Color.FromArgb(127, 63, 79)
            Case 248
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 0, 19)
            Case 249
                GET_COLOR2 = System.Drawing.Color.FromArgb(76, 38, 47)

            ' Cases 250 to 255 form a grey ramp. In normal mode the levels are 51, 91, 132, 173,
            ' 214 and 255, about 41 apart, so 255 is pure white. In BW_MODE they become 0, 45, 91,
            ' 137, 183 and 229.
            Case 250
                ' In both modes the ramp still grows lighter as the number rises. The normal steps
                ' are about 41 and the BW_MODE steps about 46, so the lightest and darkest ends
                ' swap nothing.
                If BW_MODE = False Then
                    GET_COLOR2 = System.Drawing.Color.FromArgb(51, 51, 51)
                Else
                    GET_COLOR2 = System.Drawing.Color.FromArgb(0, 0, 0)
                End If
            Case 251
                If BW_MODE = False Then
                    GET_COLOR2 = System.Drawing.Color.FromArgb(91, 91, 91)
                Else
                    GET_COLOR2 = System.Drawing.Color.FromArgb(45, 45, 45)
                End If
            Case 252
                If BW_MODE = False Then
                    GET_COLOR2 = System.Drawing.Color.FromArgb(132, 132, 132)
                Else
                    GET_COLOR2 = System.Drawing.Color.FromArgb(91, 91, 91)
                End If
            Case 253
                If BW_MODE = False Then
                    GET_COLOR2 = System.Drawing.Color.FromArgb(173, 173, 173)
                Else
                    GET_COLOR2 = System.Drawing.Color.FromArgb(137, 137, 137)
                End If
            Case 254
                If BW_MODE = False Then
                    GET_COLOR2 = System.Drawing.Color.FromArgb(214, 214, 214)
                Else
                    GET_COLOR2 = System.Drawing.Color.FromArgb(183, 183, 183)
                End If
            ' In BW_MODE this returns grey 229, not black like case 1 and the fallbacks, and it
            ' differs from the named Color.White used for case 1 in normal mode.
            Case 255

                If BW_MODE = False Then
                    GET_COLOR2 = System.Drawing.Color.FromArgb(255, 255, 255)
                Else
                    GET_COLOR2 = System.Drawing.Color.FromArgb(229, 229, 229)
                End If


            ' Cases 256 to 263 read user colours from keys Color1 to Color8 in the same section,
            ' so 256 maps to Color1 and 263 to Color8. Each case is a copy of the same read, split
            ' and parse steps, and none of them keeps the result between calls.
            Case 256

                ' Variables declared inside a Case block are scoped to that block, which is why
                ' each user-colour case can declare DAT, STR1, R, G and B again under the same
                ' names.
                Dim DAT As String
                Dim STR1() As String
                Dim R, G, B As Integer

                '色レベル１ｶﾗｰ名を読込み
                DAT = cIniFile.GetINIString("UserColor", "Color1", G_COLOR_INI, "")

                ' An empty result, such as a key absent from the file or written with no value,
                ' skips parsing and gives the same white or black as case 1.
                If DAT = "" Then

                    If BW_MODE = False Then
                        GET_COLOR2 = System.Drawing.Color.White 'ﾎﾜｲﾄ
                    Else
                        GET_COLOR2 = System.Drawing.Color.Black
                    End If

                Else

                    '文字列をスペースで区切って配列にする
                    STR1 = DAT.Split(" "c)

                    ' Three failures are caught here and turned into the fallback. Fewer than
                    ' three tokens raises an index error on STR1, a non-numeric token fails CInt,
                    ' and a number outside 0 to 255 fails FromArgb.
                    Try

                        ' Worked parse: "255 128 0" splits into three tokens and gives (255, 128,
                        ' 0). "255  128 0" with a double space splits into "255", "", "128", "0";
                        ' CInt("") fails, so the fallback is used.
                        R = CInt(STR1(0))
                        G = CInt(STR1(1))
                        B = CInt(STR1(2))

                        ' The three-argument FromArgb makes an opaque colour; any of R, G or B
                        ' outside 0 to 255 throws an ArgumentException, which the Catch below
                        ' turns into the fallback.
                        GET_COLOR2 = System.Drawing.Color.FromArgb(R, G, B)

                    Catch ex As Exception

                        ' This is the same white-or-black pair as the empty-value branch, so a
                        ' malformed entry and a missing entry give identical results.
                        If BW_MODE = False Then
                            GET_COLOR2 = System.Drawing.Color.White 'ﾎﾜｲﾄ
                        Else
                            GET_COLOR2 = System.Drawing.Color.Black
                        End If

                    End Try

                End If


            ' Same steps as case 256, reading key Color2.
            Case 257
                Dim DAT As String
                Dim STR1() As String
                Dim R, G, B As Integer

                '色レベル2ｶﾗｰ名を読込み
                DAT = cIniFile.GetINIString("UserColor", "Color2", G_COLOR_INI, "")

                ' An empty Color2 gives white, or black when BW_MODE is True, without entering the
                ' Try.
                If DAT = "" Then

                    If BW_MODE = False Then
                        GET_COLOR2 = System.Drawing.Color.White 'ﾎﾜｲﾄ
                    Else
                        GET_COLOR2 = System.Drawing.Color.Black
                    End If

                Else

                    '文字列をスペースで区切って配列にする
                    STR1 = DAT.Split(" "c)

                    Try

                        ' Only the first three tokens are used. For example, "10 20 30 40" gives
                        ' (10, 20, 30) and the extra token is ignored.
                        R = CInt(STR1(0))
                        G = CInt(STR1(1))
                        B = CInt(STR1(2))

                        GET_COLOR2 = System.Drawing.Color.FromArgb(R, G, B)

                    Catch ex As Exception

                        If BW_MODE = False Then
                            GET_COLOR2 = System.Drawing.Color.White 'ﾎﾜｲﾄ
                        Else
                            GET_COLOR2 = System.Drawing.Color.Black
                        End If

                    End Try

                End If


            ' Same steps as case 256, reading key Color3.
            Case 258
                Dim DAT As String
                Dim STR1() As String
                Dim R, G, B As Integer

                '色レベル3ｶﾗｰ名を読込み
                DAT = cIniFile.GetINIString("UserColor", "Color3", G_COLOR_INI, "")

                If DAT = "" Then

                    If BW_MODE = False Then
                        GET_COLOR2 = System.Drawing.Color.White 'ﾎﾜｲﾄ
                    Else
                        GET_COLOR2 = System.Drawing.Color.Black
                    End If

                Else

                    '文字列をスペースで区切って配列にする
                    STR1 = DAT.Split(" "c)

                    Try

                        ' Split breaks only on a space character. Tab-separated "10<tab>20<tab>30"
                        ' stays one token, so STR1(1) is out of range and the fallback is
                        ' returned.
                        R = CInt(STR1(0))
                        G = CInt(STR1(1))
                        B = CInt(STR1(2))

                        GET_COLOR2 = System.Drawing.Color.FromArgb(R, G, B)

                    Catch ex As Exception

                        If BW_MODE = False Then
                            GET_COLOR2 = System.Drawing.Color.White 'ﾎﾜｲﾄ
                        Else
                            GET_COLOR2 = System.Drawing.Color.Black
                        End If

                    End Try

                End If


            ' Same steps as case 256, reading key Color4.
            Case 259
                Dim DAT As String
                Dim STR1() As String
                Dim R, G, B As Integer

                '色レベル4ｶﾗｰ名を読込み
                DAT = cIniFile.GetINIString("UserColor", "Color4", G_COLOR_INI, "")

                If DAT = "" Then

                    If BW_MODE = False Then
                        GET_COLOR2 = System.Drawing.Color.White 'ﾎﾜｲﾄ
                    Else
                        GET_COLOR2 = System.Drawing.Color.Black
                    End If

                Else

                    '文字列をスペースで区切って配列にする
                    STR1 = DAT.Split(" "c)

                    Try

                        ' CInt rounds fractional text to the nearest integer, with halves going to
                        ' the even neighbour. So "10.5 20 30" gives red 10 and "11.5 20 30" gives
                        ' red 12, and neither fails.
                        R = CInt(STR1(0))
                        G = CInt(STR1(1))
                        B = CInt(STR1(2))

                        GET_COLOR2 = System.Drawing.Color.FromArgb(R, G, B)

                    Catch ex As Exception

                        If BW_MODE = False Then
                            GET_COLOR2 = System.Drawing.Color.White 'ﾎﾜｲﾄ
                        Else
                            GET_COLOR2 = System.Drawing.Color.Black
                        End If

                    End Try

                End If


            ' Same steps as case 256, reading key Color5.
            Case 260
                Dim DAT As String
                Dim STR1() As String
                Dim R, G, B As Integer

                '色レベル5ｶﾗｰ名を読込み
                DAT = cIniFile.GetINIString("UserColor", "Color5", G_COLOR_INI, "")

                If DAT = "" Then

                    If BW_MODE = False Then
                        GET_COLOR2 = System.Drawing.Color.White 'ﾎﾜｲﾄ
                    Else
                        GET_COLOR2 = System.Drawing.Color.Black
                    End If

                Else

                    '文字列をスペースで区切って配列にする
                    STR1 = DAT.Split(" "c)

                    Try

                        R = CInt(STR1(0))
                        G = CInt(STR1(1))
                        B = CInt(STR1(2))

                        ' "300 0 0" converts without error because 300 fits in an Integer.
                        ' FromArgb then rejects it, and the Catch returns the fallback.
                        GET_COLOR2 = System.Drawing.Color.FromArgb(R, G, B)

                    Catch ex As Exception

                        If BW_MODE = False Then
                            GET_COLOR2 = System.Drawing.Color.White 'ﾎﾜｲﾄ
                        Else
                            GET_COLOR2 = System.Drawing.Color.Black
                        End If

                    End Try

                End If


            ' Same steps as case 256, reading key Color6.
            Case 261
                Dim DAT As String
                Dim STR1() As String
                Dim R, G, B As Integer

                '色レベル6ｶﾗｰ名を読込み
                DAT = cIniFile.GetINIString("UserColor", "Color6", G_COLOR_INI, "")

                If DAT = "" Then

                    If BW_MODE = False Then
                        GET_COLOR2 = System.Drawing.Color.White 'ﾎﾜｲﾄ
                    Else
                        GET_COLOR2 = System.Drawing.Color.Black
                    End If

                Else

                    '文字列をスペースで区切って配列にする
                    STR1 = DAT.Split(" "c)

                    Try

                        ' A leading space, as in " 10 20 30", makes the first token empty, so CInt
                        ' fails and the fallback is used, even though the three numbers are valid.
                        R = CInt(STR1(0))
                        G = CInt(STR1(1))
                        B = CInt(STR1(2))

                        GET_COLOR2 = System.Drawing.Color.FromArgb(R, G, B)

                    Catch ex As Exception

                        If BW_MODE = False Then
                            GET_COLOR2 = System.Drawing.Color.White 'ﾎﾜｲﾄ
                        Else
                            GET_COLOR2 = System.Drawing.Color.Black
                        End If

                    End Try

                End If


            ' Same steps as case 256, reading key Color7.
            Case 262
                Dim DAT As String
                Dim STR1() As String
                Dim R, G, B As Integer

                '色レベル7ｶﾗｰ名を読込み
                DAT = cIniFile.GetINIString("UserColor", "Color7", G_COLOR_INI, "")

                If DAT = "" Then

                    If BW_MODE = False Then
                        GET_COLOR2 = System.Drawing.Color.White 'ﾎﾜｲﾄ
                    Else
                        GET_COLOR2 = System.Drawing.Color.Black
                    End If

                Else

                    '文字列をスペースで区切って配列にする
                    STR1 = DAT.Split(" "c)

                    Try

                        ' A negative value such as "-1 0 0" converts to an Integer but is outside
                        ' 0 to 255, so FromArgb throws and the fallback is returned.
                        R = CInt(STR1(0))
                        G = CInt(STR1(1))
                        B = CInt(STR1(2))

                        GET_COLOR2 = System.Drawing.Color.FromArgb(R, G, B)

                    Catch ex As Exception

                        If BW_MODE = False Then
                            GET_COLOR2 = System.Drawing.Color.White 'ﾎﾜｲﾄ
                        Else
                            GET_COLOR2 = System.Drawing.Color.Black
                        End If

                    End Try

                End If


            ' Same steps as case 256, reading key Color8, the last user colour; 264 and above go
            ' to Case Else.
            Case 263
                Dim DAT As String
                Dim STR1() As String
                Dim R, G, B As Integer

                '色レベル8ｶﾗｰ名を読込み
                DAT = cIniFile.GetINIString("UserColor", "Color8", G_COLOR_INI, "")

                If DAT = "" Then

                    If BW_MODE = False Then
                        GET_COLOR2 = System.Drawing.Color.White 'ﾎﾜｲﾄ
                    Else
                        GET_COLOR2 = System.Drawing.Color.Black
                    End If

                Else

                    '文字列をスペースで区切って配列にする
                    STR1 = DAT.Split(" "c)

                    Try

                        ' A trailing space, as in "10 20 30 ", adds an empty fourth token that is
                        ' never read, so this entry still parses to (10, 20, 30).
                        R = CInt(STR1(0))
                        G = CInt(STR1(1))
                        B = CInt(STR1(2))

                        GET_COLOR2 = System.Drawing.Color.FromArgb(R, G, B)

                    Catch ex As Exception

                        If BW_MODE = False Then
                            GET_COLOR2 = System.Drawing.Color.White 'ﾎﾜｲﾄ
                        Else
                            GET_COLOR2 = System.Drawing.Color.Black
                        End If

                    End Try

                End If

            ' Catches every number not listed above: 0, negatives and anything from 264 up. It
            ' returns white, or black when BW_MODE is True.
            Case Else

                If BW_MODE = False Then
                    GET_COLOR2 = System.Drawing.Color.White 'ﾎﾜｲﾄ
                Else
                    GET_COLOR2 = System.Drawing.Color.Black
                End If

        End Select

    End Function

End Class
