Partial Class fmCOLOR_DLG
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fmCOLOR_DLG))
        Me.C10 = New System.Windows.Forms.Panel()
        Me.C12 = New System.Windows.Forms.Panel()
        Me.C14 = New System.Windows.Forms.Panel()
        Me.C16 = New System.Windows.Forms.Panel()
        Me.C18 = New System.Windows.Forms.Panel()
        Me.C11 = New System.Windows.Forms.Panel()
        Me.C13 = New System.Windows.Forms.Panel()
        Me.C15 = New System.Windows.Forms.Panel()
        Me.C17 = New System.Windows.Forms.Panel()
        Me.C19 = New System.Windows.Forms.Panel()
        Me.C1 = New System.Windows.Forms.Panel()
        Me.C2 = New System.Windows.Forms.Panel()
        Me.C3 = New System.Windows.Forms.Panel()
        Me.C4 = New System.Windows.Forms.Panel()
        Me.C5 = New System.Windows.Forms.Panel()
        Me.C6 = New System.Windows.Forms.Panel()
        Me.C7 = New System.Windows.Forms.Panel()
        Me.C8 = New System.Windows.Forms.Panel()
        Me.C9 = New System.Windows.Forms.Panel()
        Me.C29 = New System.Windows.Forms.Panel()
        Me.C27 = New System.Windows.Forms.Panel()
        Me.C25 = New System.Windows.Forms.Panel()
        Me.C23 = New System.Windows.Forms.Panel()
        Me.C21 = New System.Windows.Forms.Panel()
        Me.C28 = New System.Windows.Forms.Panel()
        Me.C26 = New System.Windows.Forms.Panel()
        Me.C24 = New System.Windows.Forms.Panel()
        Me.C22 = New System.Windows.Forms.Panel()
        Me.C20 = New System.Windows.Forms.Panel()
        Me.C39 = New System.Windows.Forms.Panel()
        Me.C37 = New System.Windows.Forms.Panel()
        Me.C35 = New System.Windows.Forms.Panel()
        Me.C33 = New System.Windows.Forms.Panel()
        Me.C31 = New System.Windows.Forms.Panel()
        Me.C38 = New System.Windows.Forms.Panel()
        Me.C36 = New System.Windows.Forms.Panel()
        Me.C34 = New System.Windows.Forms.Panel()
        Me.C32 = New System.Windows.Forms.Panel()
        Me.C30 = New System.Windows.Forms.Panel()
        Me.C49 = New System.Windows.Forms.Panel()
        Me.C47 = New System.Windows.Forms.Panel()
        Me.C45 = New System.Windows.Forms.Panel()
        Me.C43 = New System.Windows.Forms.Panel()
        Me.C41 = New System.Windows.Forms.Panel()
        Me.C48 = New System.Windows.Forms.Panel()
        Me.C46 = New System.Windows.Forms.Panel()
        Me.C44 = New System.Windows.Forms.Panel()
        Me.C42 = New System.Windows.Forms.Panel()
        Me.C40 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.C59 = New System.Windows.Forms.Panel()
        Me.C57 = New System.Windows.Forms.Panel()
        Me.C55 = New System.Windows.Forms.Panel()
        Me.C53 = New System.Windows.Forms.Panel()
        Me.C51 = New System.Windows.Forms.Panel()
        Me.C58 = New System.Windows.Forms.Panel()
        Me.C56 = New System.Windows.Forms.Panel()
        Me.C54 = New System.Windows.Forms.Panel()
        Me.C52 = New System.Windows.Forms.Panel()
        Me.C50 = New System.Windows.Forms.Panel()
        Me.C69 = New System.Windows.Forms.Panel()
        Me.C67 = New System.Windows.Forms.Panel()
        Me.C65 = New System.Windows.Forms.Panel()
        Me.C63 = New System.Windows.Forms.Panel()
        Me.C61 = New System.Windows.Forms.Panel()
        Me.C68 = New System.Windows.Forms.Panel()
        Me.C66 = New System.Windows.Forms.Panel()
        Me.C64 = New System.Windows.Forms.Panel()
        Me.C62 = New System.Windows.Forms.Panel()
        Me.C60 = New System.Windows.Forms.Panel()
        Me.C79 = New System.Windows.Forms.Panel()
        Me.C77 = New System.Windows.Forms.Panel()
        Me.C75 = New System.Windows.Forms.Panel()
        Me.C73 = New System.Windows.Forms.Panel()
        Me.C71 = New System.Windows.Forms.Panel()
        Me.C78 = New System.Windows.Forms.Panel()
        Me.C76 = New System.Windows.Forms.Panel()
        Me.C74 = New System.Windows.Forms.Panel()
        Me.C72 = New System.Windows.Forms.Panel()
        Me.C70 = New System.Windows.Forms.Panel()
        Me.C89 = New System.Windows.Forms.Panel()
        Me.C87 = New System.Windows.Forms.Panel()
        Me.C85 = New System.Windows.Forms.Panel()
        Me.C83 = New System.Windows.Forms.Panel()
        Me.C81 = New System.Windows.Forms.Panel()
        Me.C88 = New System.Windows.Forms.Panel()
        Me.C86 = New System.Windows.Forms.Panel()
        Me.C84 = New System.Windows.Forms.Panel()
        Me.C82 = New System.Windows.Forms.Panel()
        Me.C80 = New System.Windows.Forms.Panel()
        Me.C99 = New System.Windows.Forms.Panel()
        Me.C97 = New System.Windows.Forms.Panel()
        Me.C95 = New System.Windows.Forms.Panel()
        Me.C93 = New System.Windows.Forms.Panel()
        Me.C91 = New System.Windows.Forms.Panel()
        Me.C98 = New System.Windows.Forms.Panel()
        Me.C96 = New System.Windows.Forms.Panel()
        Me.C94 = New System.Windows.Forms.Panel()
        Me.C92 = New System.Windows.Forms.Panel()
        Me.C90 = New System.Windows.Forms.Panel()
        Me.C109 = New System.Windows.Forms.Panel()
        Me.C107 = New System.Windows.Forms.Panel()
        Me.C105 = New System.Windows.Forms.Panel()
        Me.C103 = New System.Windows.Forms.Panel()
        Me.C101 = New System.Windows.Forms.Panel()
        Me.C108 = New System.Windows.Forms.Panel()
        Me.C106 = New System.Windows.Forms.Panel()
        Me.C104 = New System.Windows.Forms.Panel()
        Me.C102 = New System.Windows.Forms.Panel()
        Me.C100 = New System.Windows.Forms.Panel()
        Me.C119 = New System.Windows.Forms.Panel()
        Me.C117 = New System.Windows.Forms.Panel()
        Me.C115 = New System.Windows.Forms.Panel()
        Me.C113 = New System.Windows.Forms.Panel()
        Me.C111 = New System.Windows.Forms.Panel()
        Me.C118 = New System.Windows.Forms.Panel()
        Me.C116 = New System.Windows.Forms.Panel()
        Me.C114 = New System.Windows.Forms.Panel()
        Me.C112 = New System.Windows.Forms.Panel()
        Me.C110 = New System.Windows.Forms.Panel()
        Me.C129 = New System.Windows.Forms.Panel()
        Me.C127 = New System.Windows.Forms.Panel()
        Me.C125 = New System.Windows.Forms.Panel()
        Me.C123 = New System.Windows.Forms.Panel()
        Me.C121 = New System.Windows.Forms.Panel()
        Me.C128 = New System.Windows.Forms.Panel()
        Me.C126 = New System.Windows.Forms.Panel()
        Me.C124 = New System.Windows.Forms.Panel()
        Me.C122 = New System.Windows.Forms.Panel()
        Me.C120 = New System.Windows.Forms.Panel()
        Me.C139 = New System.Windows.Forms.Panel()
        Me.C137 = New System.Windows.Forms.Panel()
        Me.C135 = New System.Windows.Forms.Panel()
        Me.C133 = New System.Windows.Forms.Panel()
        Me.C131 = New System.Windows.Forms.Panel()
        Me.C138 = New System.Windows.Forms.Panel()
        Me.C136 = New System.Windows.Forms.Panel()
        Me.C134 = New System.Windows.Forms.Panel()
        Me.C132 = New System.Windows.Forms.Panel()
        Me.C130 = New System.Windows.Forms.Panel()
        Me.C149 = New System.Windows.Forms.Panel()
        Me.C147 = New System.Windows.Forms.Panel()
        Me.C145 = New System.Windows.Forms.Panel()
        Me.C143 = New System.Windows.Forms.Panel()
        Me.C141 = New System.Windows.Forms.Panel()
        Me.C148 = New System.Windows.Forms.Panel()
        Me.C146 = New System.Windows.Forms.Panel()
        Me.C144 = New System.Windows.Forms.Panel()
        Me.C142 = New System.Windows.Forms.Panel()
        Me.C140 = New System.Windows.Forms.Panel()
        Me.C159 = New System.Windows.Forms.Panel()
        Me.C157 = New System.Windows.Forms.Panel()
        Me.C155 = New System.Windows.Forms.Panel()
        Me.C153 = New System.Windows.Forms.Panel()
        Me.C151 = New System.Windows.Forms.Panel()
        Me.C158 = New System.Windows.Forms.Panel()
        Me.C156 = New System.Windows.Forms.Panel()
        Me.C154 = New System.Windows.Forms.Panel()
        Me.C152 = New System.Windows.Forms.Panel()
        Me.C150 = New System.Windows.Forms.Panel()
        Me.C169 = New System.Windows.Forms.Panel()
        Me.C167 = New System.Windows.Forms.Panel()
        Me.C165 = New System.Windows.Forms.Panel()
        Me.C163 = New System.Windows.Forms.Panel()
        Me.C161 = New System.Windows.Forms.Panel()
        Me.C168 = New System.Windows.Forms.Panel()
        Me.C166 = New System.Windows.Forms.Panel()
        Me.C164 = New System.Windows.Forms.Panel()
        Me.C162 = New System.Windows.Forms.Panel()
        Me.C160 = New System.Windows.Forms.Panel()
        Me.C179 = New System.Windows.Forms.Panel()
        Me.C177 = New System.Windows.Forms.Panel()
        Me.C175 = New System.Windows.Forms.Panel()
        Me.C173 = New System.Windows.Forms.Panel()
        Me.C171 = New System.Windows.Forms.Panel()
        Me.C178 = New System.Windows.Forms.Panel()
        Me.C176 = New System.Windows.Forms.Panel()
        Me.C174 = New System.Windows.Forms.Panel()
        Me.C172 = New System.Windows.Forms.Panel()
        Me.C170 = New System.Windows.Forms.Panel()
        Me.C189 = New System.Windows.Forms.Panel()
        Me.C187 = New System.Windows.Forms.Panel()
        Me.C185 = New System.Windows.Forms.Panel()
        Me.C183 = New System.Windows.Forms.Panel()
        Me.C181 = New System.Windows.Forms.Panel()
        Me.C188 = New System.Windows.Forms.Panel()
        Me.C186 = New System.Windows.Forms.Panel()
        Me.C184 = New System.Windows.Forms.Panel()
        Me.C182 = New System.Windows.Forms.Panel()
        Me.C180 = New System.Windows.Forms.Panel()
        Me.C199 = New System.Windows.Forms.Panel()
        Me.C197 = New System.Windows.Forms.Panel()
        Me.C195 = New System.Windows.Forms.Panel()
        Me.C193 = New System.Windows.Forms.Panel()
        Me.C191 = New System.Windows.Forms.Panel()
        Me.C198 = New System.Windows.Forms.Panel()
        Me.C196 = New System.Windows.Forms.Panel()
        Me.C194 = New System.Windows.Forms.Panel()
        Me.C192 = New System.Windows.Forms.Panel()
        Me.C190 = New System.Windows.Forms.Panel()
        Me.C209 = New System.Windows.Forms.Panel()
        Me.C207 = New System.Windows.Forms.Panel()
        Me.C205 = New System.Windows.Forms.Panel()
        Me.C203 = New System.Windows.Forms.Panel()
        Me.C201 = New System.Windows.Forms.Panel()
        Me.C208 = New System.Windows.Forms.Panel()
        Me.C206 = New System.Windows.Forms.Panel()
        Me.C204 = New System.Windows.Forms.Panel()
        Me.C202 = New System.Windows.Forms.Panel()
        Me.C200 = New System.Windows.Forms.Panel()
        Me.C219 = New System.Windows.Forms.Panel()
        Me.C217 = New System.Windows.Forms.Panel()
        Me.C215 = New System.Windows.Forms.Panel()
        Me.C213 = New System.Windows.Forms.Panel()
        Me.C211 = New System.Windows.Forms.Panel()
        Me.C218 = New System.Windows.Forms.Panel()
        Me.C216 = New System.Windows.Forms.Panel()
        Me.C214 = New System.Windows.Forms.Panel()
        Me.C212 = New System.Windows.Forms.Panel()
        Me.C210 = New System.Windows.Forms.Panel()
        Me.C229 = New System.Windows.Forms.Panel()
        Me.C227 = New System.Windows.Forms.Panel()
        Me.C225 = New System.Windows.Forms.Panel()
        Me.C223 = New System.Windows.Forms.Panel()
        Me.C221 = New System.Windows.Forms.Panel()
        Me.C228 = New System.Windows.Forms.Panel()
        Me.C226 = New System.Windows.Forms.Panel()
        Me.C224 = New System.Windows.Forms.Panel()
        Me.C222 = New System.Windows.Forms.Panel()
        Me.C220 = New System.Windows.Forms.Panel()
        Me.C239 = New System.Windows.Forms.Panel()
        Me.C237 = New System.Windows.Forms.Panel()
        Me.C235 = New System.Windows.Forms.Panel()
        Me.C233 = New System.Windows.Forms.Panel()
        Me.C231 = New System.Windows.Forms.Panel()
        Me.C238 = New System.Windows.Forms.Panel()
        Me.C236 = New System.Windows.Forms.Panel()
        Me.C234 = New System.Windows.Forms.Panel()
        Me.C232 = New System.Windows.Forms.Panel()
        Me.C230 = New System.Windows.Forms.Panel()
        Me.C249 = New System.Windows.Forms.Panel()
        Me.C247 = New System.Windows.Forms.Panel()
        Me.C245 = New System.Windows.Forms.Panel()
        Me.C243 = New System.Windows.Forms.Panel()
        Me.C241 = New System.Windows.Forms.Panel()
        Me.C248 = New System.Windows.Forms.Panel()
        Me.C246 = New System.Windows.Forms.Panel()
        Me.C244 = New System.Windows.Forms.Panel()
        Me.C242 = New System.Windows.Forms.Panel()
        Me.C240 = New System.Windows.Forms.Panel()
        Me.C255 = New System.Windows.Forms.Panel()
        Me.C254 = New System.Windows.Forms.Panel()
        Me.C253 = New System.Windows.Forms.Panel()
        Me.C252 = New System.Windows.Forms.Panel()
        Me.C251 = New System.Windows.Forms.Panel()
        Me.C250 = New System.Windows.Forms.Panel()
        Me.N_COLOR = New System.Windows.Forms.Panel()
        Me.TX1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SELECT_TX = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.C256 = New System.Windows.Forms.Panel()
        Me.C257 = New System.Windows.Forms.Panel()
        Me.C258 = New System.Windows.Forms.Panel()
        Me.C259 = New System.Windows.Forms.Panel()
        Me.C260 = New System.Windows.Forms.Panel()
        Me.C261 = New System.Windows.Forms.Panel()
        Me.C262 = New System.Windows.Forms.Panel()
        Me.C263 = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'C10
        '
        Me.C10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C10.Location = New System.Drawing.Point(13, 87)
        Me.C10.Name = "C10"
        Me.C10.Size = New System.Drawing.Size(20, 16)
        Me.C10.TabIndex = 0
        '
        'C12
        '
        Me.C12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C12.Location = New System.Drawing.Point(13, 71)
        Me.C12.Name = "C12"
        Me.C12.Size = New System.Drawing.Size(20, 16)
        Me.C12.TabIndex = 1
        '
        'C14
        '
        Me.C14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C14.Location = New System.Drawing.Point(13, 55)
        Me.C14.Name = "C14"
        Me.C14.Size = New System.Drawing.Size(20, 16)
        Me.C14.TabIndex = 2
        '
        'C16
        '
        Me.C16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C16.Location = New System.Drawing.Point(13, 39)
        Me.C16.Name = "C16"
        Me.C16.Size = New System.Drawing.Size(20, 16)
        Me.C16.TabIndex = 3
        '
        'C18
        '
        Me.C18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C18.Location = New System.Drawing.Point(13, 23)
        Me.C18.Name = "C18"
        Me.C18.Size = New System.Drawing.Size(20, 16)
        Me.C18.TabIndex = 4
        '
        'C11
        '
        Me.C11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C11.Location = New System.Drawing.Point(13, 118)
        Me.C11.Name = "C11"
        Me.C11.Size = New System.Drawing.Size(20, 16)
        Me.C11.TabIndex = 5
        '
        'C13
        '
        Me.C13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C13.Location = New System.Drawing.Point(13, 134)
        Me.C13.Name = "C13"
        Me.C13.Size = New System.Drawing.Size(20, 16)
        Me.C13.TabIndex = 6
        '
        'C15
        '
        Me.C15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C15.Location = New System.Drawing.Point(13, 150)
        Me.C15.Name = "C15"
        Me.C15.Size = New System.Drawing.Size(20, 16)
        Me.C15.TabIndex = 7
        '
        'C17
        '
        Me.C17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C17.Location = New System.Drawing.Point(13, 166)
        Me.C17.Name = "C17"
        Me.C17.Size = New System.Drawing.Size(20, 16)
        Me.C17.TabIndex = 8
        '
        'C19
        '
        Me.C19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C19.Location = New System.Drawing.Point(13, 182)
        Me.C19.Name = "C19"
        Me.C19.Size = New System.Drawing.Size(20, 16)
        Me.C19.TabIndex = 9
        '
        'C1
        '
        Me.C1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C1.Location = New System.Drawing.Point(13, 227)
        Me.C1.Name = "C1"
        Me.C1.Size = New System.Drawing.Size(20, 16)
        Me.C1.TabIndex = 10
        '
        'C2
        '
        Me.C2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C2.Location = New System.Drawing.Point(33, 227)
        Me.C2.Name = "C2"
        Me.C2.Size = New System.Drawing.Size(20, 16)
        Me.C2.TabIndex = 11
        '
        'C3
        '
        Me.C3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C3.Location = New System.Drawing.Point(53, 227)
        Me.C3.Name = "C3"
        Me.C3.Size = New System.Drawing.Size(20, 16)
        Me.C3.TabIndex = 12
        '
        'C4
        '
        Me.C4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C4.Location = New System.Drawing.Point(73, 227)
        Me.C4.Name = "C4"
        Me.C4.Size = New System.Drawing.Size(20, 16)
        Me.C4.TabIndex = 13
        '
        'C5
        '
        Me.C5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C5.Location = New System.Drawing.Point(93, 227)
        Me.C5.Name = "C5"
        Me.C5.Size = New System.Drawing.Size(20, 16)
        Me.C5.TabIndex = 14
        '
        'C6
        '
        Me.C6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C6.Location = New System.Drawing.Point(113, 227)
        Me.C6.Name = "C6"
        Me.C6.Size = New System.Drawing.Size(20, 16)
        Me.C6.TabIndex = 15
        '
        'C7
        '
        Me.C7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C7.Location = New System.Drawing.Point(133, 227)
        Me.C7.Name = "C7"
        Me.C7.Size = New System.Drawing.Size(20, 16)
        Me.C7.TabIndex = 16
        '
        'C8
        '
        Me.C8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C8.Location = New System.Drawing.Point(153, 227)
        Me.C8.Name = "C8"
        Me.C8.Size = New System.Drawing.Size(20, 16)
        Me.C8.TabIndex = 17
        '
        'C9
        '
        Me.C9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C9.Location = New System.Drawing.Point(499, 87)
        Me.C9.Name = "C9"
        Me.C9.Size = New System.Drawing.Size(20, 16)
        Me.C9.TabIndex = 18
        '
        'C29
        '
        Me.C29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C29.Location = New System.Drawing.Point(33, 182)
        Me.C29.Name = "C29"
        Me.C29.Size = New System.Drawing.Size(20, 16)
        Me.C29.TabIndex = 28
        '
        'C27
        '
        Me.C27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C27.Location = New System.Drawing.Point(33, 166)
        Me.C27.Name = "C27"
        Me.C27.Size = New System.Drawing.Size(20, 16)
        Me.C27.TabIndex = 27
        '
        'C25
        '
        Me.C25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C25.Location = New System.Drawing.Point(33, 150)
        Me.C25.Name = "C25"
        Me.C25.Size = New System.Drawing.Size(20, 16)
        Me.C25.TabIndex = 26
        '
        'C23
        '
        Me.C23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C23.Location = New System.Drawing.Point(33, 134)
        Me.C23.Name = "C23"
        Me.C23.Size = New System.Drawing.Size(20, 16)
        Me.C23.TabIndex = 25
        '
        'C21
        '
        Me.C21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C21.Location = New System.Drawing.Point(33, 118)
        Me.C21.Name = "C21"
        Me.C21.Size = New System.Drawing.Size(20, 16)
        Me.C21.TabIndex = 24
        '
        'C28
        '
        Me.C28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C28.Location = New System.Drawing.Point(33, 23)
        Me.C28.Name = "C28"
        Me.C28.Size = New System.Drawing.Size(20, 16)
        Me.C28.TabIndex = 23
        '
        'C26
        '
        Me.C26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C26.Location = New System.Drawing.Point(33, 39)
        Me.C26.Name = "C26"
        Me.C26.Size = New System.Drawing.Size(20, 16)
        Me.C26.TabIndex = 22
        '
        'C24
        '
        Me.C24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C24.Location = New System.Drawing.Point(33, 55)
        Me.C24.Name = "C24"
        Me.C24.Size = New System.Drawing.Size(20, 16)
        Me.C24.TabIndex = 21
        '
        'C22
        '
        Me.C22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C22.Location = New System.Drawing.Point(33, 71)
        Me.C22.Name = "C22"
        Me.C22.Size = New System.Drawing.Size(20, 16)
        Me.C22.TabIndex = 20
        '
        'C20
        '
        Me.C20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C20.Location = New System.Drawing.Point(33, 87)
        Me.C20.Name = "C20"
        Me.C20.Size = New System.Drawing.Size(20, 16)
        Me.C20.TabIndex = 19
        '
        'C39
        '
        Me.C39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C39.Location = New System.Drawing.Point(53, 182)
        Me.C39.Name = "C39"
        Me.C39.Size = New System.Drawing.Size(20, 16)
        Me.C39.TabIndex = 38
        '
        'C37
        '
        Me.C37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C37.Location = New System.Drawing.Point(53, 166)
        Me.C37.Name = "C37"
        Me.C37.Size = New System.Drawing.Size(20, 16)
        Me.C37.TabIndex = 37
        '
        'C35
        '
        Me.C35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C35.Location = New System.Drawing.Point(53, 150)
        Me.C35.Name = "C35"
        Me.C35.Size = New System.Drawing.Size(20, 16)
        Me.C35.TabIndex = 36
        '
        'C33
        '
        Me.C33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C33.Location = New System.Drawing.Point(53, 134)
        Me.C33.Name = "C33"
        Me.C33.Size = New System.Drawing.Size(20, 16)
        Me.C33.TabIndex = 35
        '
        'C31
        '
        Me.C31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C31.Location = New System.Drawing.Point(53, 118)
        Me.C31.Name = "C31"
        Me.C31.Size = New System.Drawing.Size(20, 16)
        Me.C31.TabIndex = 34
        '
        'C38
        '
        Me.C38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C38.Location = New System.Drawing.Point(53, 23)
        Me.C38.Name = "C38"
        Me.C38.Size = New System.Drawing.Size(20, 16)
        Me.C38.TabIndex = 33
        '
        'C36
        '
        Me.C36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C36.Location = New System.Drawing.Point(53, 39)
        Me.C36.Name = "C36"
        Me.C36.Size = New System.Drawing.Size(20, 16)
        Me.C36.TabIndex = 32
        '
        'C34
        '
        Me.C34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C34.Location = New System.Drawing.Point(53, 55)
        Me.C34.Name = "C34"
        Me.C34.Size = New System.Drawing.Size(20, 16)
        Me.C34.TabIndex = 31
        '
        'C32
        '
        Me.C32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C32.Location = New System.Drawing.Point(53, 71)
        Me.C32.Name = "C32"
        Me.C32.Size = New System.Drawing.Size(20, 16)
        Me.C32.TabIndex = 30
        '
        'C30
        '
        Me.C30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C30.Location = New System.Drawing.Point(53, 87)
        Me.C30.Name = "C30"
        Me.C30.Size = New System.Drawing.Size(20, 16)
        Me.C30.TabIndex = 29
        '
        'C49
        '
        Me.C49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C49.Location = New System.Drawing.Point(73, 182)
        Me.C49.Name = "C49"
        Me.C49.Size = New System.Drawing.Size(20, 16)
        Me.C49.TabIndex = 48
        '
        'C47
        '
        Me.C47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C47.Location = New System.Drawing.Point(73, 166)
        Me.C47.Name = "C47"
        Me.C47.Size = New System.Drawing.Size(20, 16)
        Me.C47.TabIndex = 47
        '
        'C45
        '
        Me.C45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C45.Location = New System.Drawing.Point(73, 150)
        Me.C45.Name = "C45"
        Me.C45.Size = New System.Drawing.Size(20, 16)
        Me.C45.TabIndex = 46
        '
        'C43
        '
        Me.C43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C43.Location = New System.Drawing.Point(73, 134)
        Me.C43.Name = "C43"
        Me.C43.Size = New System.Drawing.Size(20, 16)
        Me.C43.TabIndex = 45
        '
        'C41
        '
        Me.C41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C41.Location = New System.Drawing.Point(73, 118)
        Me.C41.Name = "C41"
        Me.C41.Size = New System.Drawing.Size(20, 16)
        Me.C41.TabIndex = 44
        '
        'C48
        '
        Me.C48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C48.Location = New System.Drawing.Point(73, 23)
        Me.C48.Name = "C48"
        Me.C48.Size = New System.Drawing.Size(20, 16)
        Me.C48.TabIndex = 43
        '
        'C46
        '
        Me.C46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C46.Location = New System.Drawing.Point(73, 39)
        Me.C46.Name = "C46"
        Me.C46.Size = New System.Drawing.Size(20, 16)
        Me.C46.TabIndex = 42
        '
        'C44
        '
        Me.C44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C44.Location = New System.Drawing.Point(73, 55)
        Me.C44.Name = "C44"
        Me.C44.Size = New System.Drawing.Size(20, 16)
        Me.C44.TabIndex = 41
        '
        'C42
        '
        Me.C42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C42.Location = New System.Drawing.Point(73, 71)
        Me.C42.Name = "C42"
        Me.C42.Size = New System.Drawing.Size(20, 16)
        Me.C42.TabIndex = 40
        '
        'C40
        '
        Me.C40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C40.Location = New System.Drawing.Point(73, 87)
        Me.C40.Name = "C40"
        Me.C40.Size = New System.Drawing.Size(20, 16)
        Me.C40.TabIndex = 39
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 210)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 12)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "システム色："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 12)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "Spirit  カラーインデックス："
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(180, 283)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(73, 23)
        Me.Button1.TabIndex = 51
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(276, 283)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(73, 23)
        Me.Button2.TabIndex = 52
        Me.Button2.Text = "キャンセル"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'C59
        '
        Me.C59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C59.Location = New System.Drawing.Point(93, 182)
        Me.C59.Name = "C59"
        Me.C59.Size = New System.Drawing.Size(20, 16)
        Me.C59.TabIndex = 62
        '
        'C57
        '
        Me.C57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C57.Location = New System.Drawing.Point(93, 166)
        Me.C57.Name = "C57"
        Me.C57.Size = New System.Drawing.Size(20, 16)
        Me.C57.TabIndex = 61
        '
        'C55
        '
        Me.C55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C55.Location = New System.Drawing.Point(93, 150)
        Me.C55.Name = "C55"
        Me.C55.Size = New System.Drawing.Size(20, 16)
        Me.C55.TabIndex = 60
        '
        'C53
        '
        Me.C53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C53.Location = New System.Drawing.Point(93, 134)
        Me.C53.Name = "C53"
        Me.C53.Size = New System.Drawing.Size(20, 16)
        Me.C53.TabIndex = 59
        '
        'C51
        '
        Me.C51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C51.Location = New System.Drawing.Point(93, 118)
        Me.C51.Name = "C51"
        Me.C51.Size = New System.Drawing.Size(20, 16)
        Me.C51.TabIndex = 58
        '
        'C58
        '
        Me.C58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C58.Location = New System.Drawing.Point(93, 23)
        Me.C58.Name = "C58"
        Me.C58.Size = New System.Drawing.Size(20, 16)
        Me.C58.TabIndex = 57
        '
        'C56
        '
        Me.C56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C56.Location = New System.Drawing.Point(93, 39)
        Me.C56.Name = "C56"
        Me.C56.Size = New System.Drawing.Size(20, 16)
        Me.C56.TabIndex = 56
        '
        'C54
        '
        Me.C54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C54.Location = New System.Drawing.Point(93, 55)
        Me.C54.Name = "C54"
        Me.C54.Size = New System.Drawing.Size(20, 16)
        Me.C54.TabIndex = 55
        '
        'C52
        '
        Me.C52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C52.Location = New System.Drawing.Point(93, 71)
        Me.C52.Name = "C52"
        Me.C52.Size = New System.Drawing.Size(20, 16)
        Me.C52.TabIndex = 54
        '
        'C50
        '
        Me.C50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C50.Location = New System.Drawing.Point(93, 87)
        Me.C50.Name = "C50"
        Me.C50.Size = New System.Drawing.Size(20, 16)
        Me.C50.TabIndex = 53
        '
        'C69
        '
        Me.C69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C69.Location = New System.Drawing.Point(113, 182)
        Me.C69.Name = "C69"
        Me.C69.Size = New System.Drawing.Size(20, 16)
        Me.C69.TabIndex = 72
        '
        'C67
        '
        Me.C67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C67.Location = New System.Drawing.Point(113, 166)
        Me.C67.Name = "C67"
        Me.C67.Size = New System.Drawing.Size(20, 16)
        Me.C67.TabIndex = 71
        '
        'C65
        '
        Me.C65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C65.Location = New System.Drawing.Point(113, 150)
        Me.C65.Name = "C65"
        Me.C65.Size = New System.Drawing.Size(20, 16)
        Me.C65.TabIndex = 70
        '
        'C63
        '
        Me.C63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C63.Location = New System.Drawing.Point(113, 134)
        Me.C63.Name = "C63"
        Me.C63.Size = New System.Drawing.Size(20, 16)
        Me.C63.TabIndex = 69
        '
        'C61
        '
        Me.C61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C61.Location = New System.Drawing.Point(113, 118)
        Me.C61.Name = "C61"
        Me.C61.Size = New System.Drawing.Size(20, 16)
        Me.C61.TabIndex = 68
        '
        'C68
        '
        Me.C68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C68.Location = New System.Drawing.Point(113, 23)
        Me.C68.Name = "C68"
        Me.C68.Size = New System.Drawing.Size(20, 16)
        Me.C68.TabIndex = 67
        '
        'C66
        '
        Me.C66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C66.Location = New System.Drawing.Point(113, 39)
        Me.C66.Name = "C66"
        Me.C66.Size = New System.Drawing.Size(20, 16)
        Me.C66.TabIndex = 66
        '
        'C64
        '
        Me.C64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C64.Location = New System.Drawing.Point(113, 55)
        Me.C64.Name = "C64"
        Me.C64.Size = New System.Drawing.Size(20, 16)
        Me.C64.TabIndex = 65
        '
        'C62
        '
        Me.C62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C62.Location = New System.Drawing.Point(113, 71)
        Me.C62.Name = "C62"
        Me.C62.Size = New System.Drawing.Size(20, 16)
        Me.C62.TabIndex = 64
        '
        'C60
        '
        Me.C60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C60.Location = New System.Drawing.Point(113, 87)
        Me.C60.Name = "C60"
        Me.C60.Size = New System.Drawing.Size(20, 16)
        Me.C60.TabIndex = 63
        '
        'C79
        '
        Me.C79.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C79.Location = New System.Drawing.Point(133, 182)
        Me.C79.Name = "C79"
        Me.C79.Size = New System.Drawing.Size(20, 16)
        Me.C79.TabIndex = 82
        '
        'C77
        '
        Me.C77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C77.Location = New System.Drawing.Point(133, 166)
        Me.C77.Name = "C77"
        Me.C77.Size = New System.Drawing.Size(20, 16)
        Me.C77.TabIndex = 81
        '
        'C75
        '
        Me.C75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C75.Location = New System.Drawing.Point(133, 150)
        Me.C75.Name = "C75"
        Me.C75.Size = New System.Drawing.Size(20, 16)
        Me.C75.TabIndex = 80
        '
        'C73
        '
        Me.C73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C73.Location = New System.Drawing.Point(133, 134)
        Me.C73.Name = "C73"
        Me.C73.Size = New System.Drawing.Size(20, 16)
        Me.C73.TabIndex = 79
        '
        'C71
        '
        Me.C71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C71.Location = New System.Drawing.Point(133, 118)
        Me.C71.Name = "C71"
        Me.C71.Size = New System.Drawing.Size(20, 16)
        Me.C71.TabIndex = 78
        '
        'C78
        '
        Me.C78.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C78.Location = New System.Drawing.Point(133, 23)
        Me.C78.Name = "C78"
        Me.C78.Size = New System.Drawing.Size(20, 16)
        Me.C78.TabIndex = 77
        '
        'C76
        '
        Me.C76.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C76.Location = New System.Drawing.Point(133, 39)
        Me.C76.Name = "C76"
        Me.C76.Size = New System.Drawing.Size(20, 16)
        Me.C76.TabIndex = 76
        '
        'C74
        '
        Me.C74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C74.Location = New System.Drawing.Point(133, 55)
        Me.C74.Name = "C74"
        Me.C74.Size = New System.Drawing.Size(20, 16)
        Me.C74.TabIndex = 75
        '
        'C72
        '
        Me.C72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C72.Location = New System.Drawing.Point(133, 71)
        Me.C72.Name = "C72"
        Me.C72.Size = New System.Drawing.Size(20, 16)
        Me.C72.TabIndex = 74
        '
        'C70
        '
        Me.C70.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C70.Location = New System.Drawing.Point(133, 87)
        Me.C70.Name = "C70"
        Me.C70.Size = New System.Drawing.Size(20, 16)
        Me.C70.TabIndex = 73
        '
        'C89
        '
        Me.C89.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C89.Location = New System.Drawing.Point(153, 182)
        Me.C89.Name = "C89"
        Me.C89.Size = New System.Drawing.Size(20, 16)
        Me.C89.TabIndex = 92
        '
        'C87
        '
        Me.C87.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C87.Location = New System.Drawing.Point(153, 166)
        Me.C87.Name = "C87"
        Me.C87.Size = New System.Drawing.Size(20, 16)
        Me.C87.TabIndex = 91
        '
        'C85
        '
        Me.C85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C85.Location = New System.Drawing.Point(153, 150)
        Me.C85.Name = "C85"
        Me.C85.Size = New System.Drawing.Size(20, 16)
        Me.C85.TabIndex = 90
        '
        'C83
        '
        Me.C83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C83.Location = New System.Drawing.Point(153, 134)
        Me.C83.Name = "C83"
        Me.C83.Size = New System.Drawing.Size(20, 16)
        Me.C83.TabIndex = 89
        '
        'C81
        '
        Me.C81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C81.Location = New System.Drawing.Point(153, 118)
        Me.C81.Name = "C81"
        Me.C81.Size = New System.Drawing.Size(20, 16)
        Me.C81.TabIndex = 88
        '
        'C88
        '
        Me.C88.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C88.Location = New System.Drawing.Point(153, 23)
        Me.C88.Name = "C88"
        Me.C88.Size = New System.Drawing.Size(20, 16)
        Me.C88.TabIndex = 87
        '
        'C86
        '
        Me.C86.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C86.Location = New System.Drawing.Point(153, 39)
        Me.C86.Name = "C86"
        Me.C86.Size = New System.Drawing.Size(20, 16)
        Me.C86.TabIndex = 86
        '
        'C84
        '
        Me.C84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C84.Location = New System.Drawing.Point(153, 55)
        Me.C84.Name = "C84"
        Me.C84.Size = New System.Drawing.Size(20, 16)
        Me.C84.TabIndex = 85
        '
        'C82
        '
        Me.C82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C82.Location = New System.Drawing.Point(153, 71)
        Me.C82.Name = "C82"
        Me.C82.Size = New System.Drawing.Size(20, 16)
        Me.C82.TabIndex = 84
        '
        'C80
        '
        Me.C80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C80.Location = New System.Drawing.Point(153, 87)
        Me.C80.Name = "C80"
        Me.C80.Size = New System.Drawing.Size(20, 16)
        Me.C80.TabIndex = 83
        '
        'C99
        '
        Me.C99.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C99.Location = New System.Drawing.Point(173, 182)
        Me.C99.Name = "C99"
        Me.C99.Size = New System.Drawing.Size(20, 16)
        Me.C99.TabIndex = 102
        '
        'C97
        '
        Me.C97.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C97.Location = New System.Drawing.Point(173, 166)
        Me.C97.Name = "C97"
        Me.C97.Size = New System.Drawing.Size(20, 16)
        Me.C97.TabIndex = 101
        '
        'C95
        '
        Me.C95.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C95.Location = New System.Drawing.Point(173, 150)
        Me.C95.Name = "C95"
        Me.C95.Size = New System.Drawing.Size(20, 16)
        Me.C95.TabIndex = 100
        '
        'C93
        '
        Me.C93.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C93.Location = New System.Drawing.Point(173, 134)
        Me.C93.Name = "C93"
        Me.C93.Size = New System.Drawing.Size(20, 16)
        Me.C93.TabIndex = 99
        '
        'C91
        '
        Me.C91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C91.Location = New System.Drawing.Point(173, 118)
        Me.C91.Name = "C91"
        Me.C91.Size = New System.Drawing.Size(20, 16)
        Me.C91.TabIndex = 98
        '
        'C98
        '
        Me.C98.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C98.Location = New System.Drawing.Point(173, 23)
        Me.C98.Name = "C98"
        Me.C98.Size = New System.Drawing.Size(20, 16)
        Me.C98.TabIndex = 97
        '
        'C96
        '
        Me.C96.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C96.Location = New System.Drawing.Point(173, 39)
        Me.C96.Name = "C96"
        Me.C96.Size = New System.Drawing.Size(20, 16)
        Me.C96.TabIndex = 96
        '
        'C94
        '
        Me.C94.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C94.Location = New System.Drawing.Point(173, 55)
        Me.C94.Name = "C94"
        Me.C94.Size = New System.Drawing.Size(20, 16)
        Me.C94.TabIndex = 95
        '
        'C92
        '
        Me.C92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C92.Location = New System.Drawing.Point(173, 71)
        Me.C92.Name = "C92"
        Me.C92.Size = New System.Drawing.Size(20, 16)
        Me.C92.TabIndex = 94
        '
        'C90
        '
        Me.C90.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C90.Location = New System.Drawing.Point(173, 87)
        Me.C90.Name = "C90"
        Me.C90.Size = New System.Drawing.Size(20, 16)
        Me.C90.TabIndex = 93
        '
        'C109
        '
        Me.C109.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C109.Location = New System.Drawing.Point(193, 182)
        Me.C109.Name = "C109"
        Me.C109.Size = New System.Drawing.Size(20, 16)
        Me.C109.TabIndex = 112
        '
        'C107
        '
        Me.C107.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C107.Location = New System.Drawing.Point(193, 166)
        Me.C107.Name = "C107"
        Me.C107.Size = New System.Drawing.Size(20, 16)
        Me.C107.TabIndex = 111
        '
        'C105
        '
        Me.C105.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C105.Location = New System.Drawing.Point(193, 150)
        Me.C105.Name = "C105"
        Me.C105.Size = New System.Drawing.Size(20, 16)
        Me.C105.TabIndex = 110
        '
        'C103
        '
        Me.C103.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C103.Location = New System.Drawing.Point(193, 134)
        Me.C103.Name = "C103"
        Me.C103.Size = New System.Drawing.Size(20, 16)
        Me.C103.TabIndex = 109
        '
        'C101
        '
        Me.C101.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C101.Location = New System.Drawing.Point(193, 118)
        Me.C101.Name = "C101"
        Me.C101.Size = New System.Drawing.Size(20, 16)
        Me.C101.TabIndex = 108
        '
        'C108
        '
        Me.C108.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C108.Location = New System.Drawing.Point(193, 23)
        Me.C108.Name = "C108"
        Me.C108.Size = New System.Drawing.Size(20, 16)
        Me.C108.TabIndex = 107
        '
        'C106
        '
        Me.C106.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C106.Location = New System.Drawing.Point(193, 39)
        Me.C106.Name = "C106"
        Me.C106.Size = New System.Drawing.Size(20, 16)
        Me.C106.TabIndex = 106
        '
        'C104
        '
        Me.C104.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C104.Location = New System.Drawing.Point(193, 55)
        Me.C104.Name = "C104"
        Me.C104.Size = New System.Drawing.Size(20, 16)
        Me.C104.TabIndex = 105
        '
        'C102
        '
        Me.C102.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C102.Location = New System.Drawing.Point(193, 71)
        Me.C102.Name = "C102"
        Me.C102.Size = New System.Drawing.Size(20, 16)
        Me.C102.TabIndex = 104
        '
        'C100
        '
        Me.C100.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C100.Location = New System.Drawing.Point(193, 87)
        Me.C100.Name = "C100"
        Me.C100.Size = New System.Drawing.Size(20, 16)
        Me.C100.TabIndex = 103
        '
        'C119
        '
        Me.C119.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C119.Location = New System.Drawing.Point(213, 182)
        Me.C119.Name = "C119"
        Me.C119.Size = New System.Drawing.Size(20, 16)
        Me.C119.TabIndex = 122
        '
        'C117
        '
        Me.C117.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C117.Location = New System.Drawing.Point(213, 166)
        Me.C117.Name = "C117"
        Me.C117.Size = New System.Drawing.Size(20, 16)
        Me.C117.TabIndex = 121
        '
        'C115
        '
        Me.C115.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C115.Location = New System.Drawing.Point(213, 150)
        Me.C115.Name = "C115"
        Me.C115.Size = New System.Drawing.Size(20, 16)
        Me.C115.TabIndex = 120
        '
        'C113
        '
        Me.C113.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C113.Location = New System.Drawing.Point(213, 134)
        Me.C113.Name = "C113"
        Me.C113.Size = New System.Drawing.Size(20, 16)
        Me.C113.TabIndex = 119
        '
        'C111
        '
        Me.C111.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C111.Location = New System.Drawing.Point(213, 118)
        Me.C111.Name = "C111"
        Me.C111.Size = New System.Drawing.Size(20, 16)
        Me.C111.TabIndex = 118
        '
        'C118
        '
        Me.C118.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C118.Location = New System.Drawing.Point(213, 23)
        Me.C118.Name = "C118"
        Me.C118.Size = New System.Drawing.Size(20, 16)
        Me.C118.TabIndex = 117
        '
        'C116
        '
        Me.C116.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C116.Location = New System.Drawing.Point(213, 39)
        Me.C116.Name = "C116"
        Me.C116.Size = New System.Drawing.Size(20, 16)
        Me.C116.TabIndex = 116
        '
        'C114
        '
        Me.C114.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C114.Location = New System.Drawing.Point(213, 55)
        Me.C114.Name = "C114"
        Me.C114.Size = New System.Drawing.Size(20, 16)
        Me.C114.TabIndex = 115
        '
        'C112
        '
        Me.C112.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C112.Location = New System.Drawing.Point(213, 71)
        Me.C112.Name = "C112"
        Me.C112.Size = New System.Drawing.Size(20, 16)
        Me.C112.TabIndex = 114
        '
        'C110
        '
        Me.C110.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C110.Location = New System.Drawing.Point(213, 87)
        Me.C110.Name = "C110"
        Me.C110.Size = New System.Drawing.Size(20, 16)
        Me.C110.TabIndex = 113
        '
        'C129
        '
        Me.C129.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C129.Location = New System.Drawing.Point(233, 182)
        Me.C129.Name = "C129"
        Me.C129.Size = New System.Drawing.Size(20, 16)
        Me.C129.TabIndex = 132
        '
        'C127
        '
        Me.C127.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C127.Location = New System.Drawing.Point(233, 166)
        Me.C127.Name = "C127"
        Me.C127.Size = New System.Drawing.Size(20, 16)
        Me.C127.TabIndex = 131
        '
        'C125
        '
        Me.C125.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C125.Location = New System.Drawing.Point(233, 150)
        Me.C125.Name = "C125"
        Me.C125.Size = New System.Drawing.Size(20, 16)
        Me.C125.TabIndex = 130
        '
        'C123
        '
        Me.C123.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C123.Location = New System.Drawing.Point(233, 134)
        Me.C123.Name = "C123"
        Me.C123.Size = New System.Drawing.Size(20, 16)
        Me.C123.TabIndex = 129
        '
        'C121
        '
        Me.C121.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C121.Location = New System.Drawing.Point(233, 118)
        Me.C121.Name = "C121"
        Me.C121.Size = New System.Drawing.Size(20, 16)
        Me.C121.TabIndex = 128
        '
        'C128
        '
        Me.C128.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C128.Location = New System.Drawing.Point(233, 23)
        Me.C128.Name = "C128"
        Me.C128.Size = New System.Drawing.Size(20, 16)
        Me.C128.TabIndex = 127
        '
        'C126
        '
        Me.C126.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C126.Location = New System.Drawing.Point(233, 39)
        Me.C126.Name = "C126"
        Me.C126.Size = New System.Drawing.Size(20, 16)
        Me.C126.TabIndex = 126
        '
        'C124
        '
        Me.C124.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C124.Location = New System.Drawing.Point(233, 55)
        Me.C124.Name = "C124"
        Me.C124.Size = New System.Drawing.Size(20, 16)
        Me.C124.TabIndex = 125
        '
        'C122
        '
        Me.C122.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C122.Location = New System.Drawing.Point(233, 71)
        Me.C122.Name = "C122"
        Me.C122.Size = New System.Drawing.Size(20, 16)
        Me.C122.TabIndex = 124
        '
        'C120
        '
        Me.C120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C120.Location = New System.Drawing.Point(233, 87)
        Me.C120.Name = "C120"
        Me.C120.Size = New System.Drawing.Size(20, 16)
        Me.C120.TabIndex = 123
        '
        'C139
        '
        Me.C139.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C139.Location = New System.Drawing.Point(253, 182)
        Me.C139.Name = "C139"
        Me.C139.Size = New System.Drawing.Size(20, 16)
        Me.C139.TabIndex = 142
        '
        'C137
        '
        Me.C137.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C137.Location = New System.Drawing.Point(253, 166)
        Me.C137.Name = "C137"
        Me.C137.Size = New System.Drawing.Size(20, 16)
        Me.C137.TabIndex = 141
        '
        'C135
        '
        Me.C135.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C135.Location = New System.Drawing.Point(253, 150)
        Me.C135.Name = "C135"
        Me.C135.Size = New System.Drawing.Size(20, 16)
        Me.C135.TabIndex = 140
        '
        'C133
        '
        Me.C133.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C133.Location = New System.Drawing.Point(253, 134)
        Me.C133.Name = "C133"
        Me.C133.Size = New System.Drawing.Size(20, 16)
        Me.C133.TabIndex = 139
        '
        'C131
        '
        Me.C131.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C131.Location = New System.Drawing.Point(253, 118)
        Me.C131.Name = "C131"
        Me.C131.Size = New System.Drawing.Size(20, 16)
        Me.C131.TabIndex = 138
        '
        'C138
        '
        Me.C138.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C138.Location = New System.Drawing.Point(253, 23)
        Me.C138.Name = "C138"
        Me.C138.Size = New System.Drawing.Size(20, 16)
        Me.C138.TabIndex = 137
        '
        'C136
        '
        Me.C136.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C136.Location = New System.Drawing.Point(253, 39)
        Me.C136.Name = "C136"
        Me.C136.Size = New System.Drawing.Size(20, 16)
        Me.C136.TabIndex = 136
        '
        'C134
        '
        Me.C134.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C134.Location = New System.Drawing.Point(253, 55)
        Me.C134.Name = "C134"
        Me.C134.Size = New System.Drawing.Size(20, 16)
        Me.C134.TabIndex = 135
        '
        'C132
        '
        Me.C132.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C132.Location = New System.Drawing.Point(253, 71)
        Me.C132.Name = "C132"
        Me.C132.Size = New System.Drawing.Size(20, 16)
        Me.C132.TabIndex = 134
        '
        'C130
        '
        Me.C130.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C130.Location = New System.Drawing.Point(253, 87)
        Me.C130.Name = "C130"
        Me.C130.Size = New System.Drawing.Size(20, 16)
        Me.C130.TabIndex = 133
        '
        'C149
        '
        Me.C149.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C149.Location = New System.Drawing.Point(273, 182)
        Me.C149.Name = "C149"
        Me.C149.Size = New System.Drawing.Size(20, 16)
        Me.C149.TabIndex = 152
        '
        'C147
        '
        Me.C147.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C147.Location = New System.Drawing.Point(273, 166)
        Me.C147.Name = "C147"
        Me.C147.Size = New System.Drawing.Size(20, 16)
        Me.C147.TabIndex = 151
        '
        'C145
        '
        Me.C145.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C145.Location = New System.Drawing.Point(273, 150)
        Me.C145.Name = "C145"
        Me.C145.Size = New System.Drawing.Size(20, 16)
        Me.C145.TabIndex = 150
        '
        'C143
        '
        Me.C143.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C143.Location = New System.Drawing.Point(273, 134)
        Me.C143.Name = "C143"
        Me.C143.Size = New System.Drawing.Size(20, 16)
        Me.C143.TabIndex = 149
        '
        'C141
        '
        Me.C141.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C141.Location = New System.Drawing.Point(273, 118)
        Me.C141.Name = "C141"
        Me.C141.Size = New System.Drawing.Size(20, 16)
        Me.C141.TabIndex = 148
        '
        'C148
        '
        Me.C148.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C148.Location = New System.Drawing.Point(273, 23)
        Me.C148.Name = "C148"
        Me.C148.Size = New System.Drawing.Size(20, 16)
        Me.C148.TabIndex = 147
        '
        'C146
        '
        Me.C146.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C146.Location = New System.Drawing.Point(273, 39)
        Me.C146.Name = "C146"
        Me.C146.Size = New System.Drawing.Size(20, 16)
        Me.C146.TabIndex = 146
        '
        'C144
        '
        Me.C144.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C144.Location = New System.Drawing.Point(273, 55)
        Me.C144.Name = "C144"
        Me.C144.Size = New System.Drawing.Size(20, 16)
        Me.C144.TabIndex = 145
        '
        'C142
        '
        Me.C142.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C142.Location = New System.Drawing.Point(273, 71)
        Me.C142.Name = "C142"
        Me.C142.Size = New System.Drawing.Size(20, 16)
        Me.C142.TabIndex = 144
        '
        'C140
        '
        Me.C140.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C140.Location = New System.Drawing.Point(273, 87)
        Me.C140.Name = "C140"
        Me.C140.Size = New System.Drawing.Size(20, 16)
        Me.C140.TabIndex = 143
        '
        'C159
        '
        Me.C159.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C159.Location = New System.Drawing.Point(293, 182)
        Me.C159.Name = "C159"
        Me.C159.Size = New System.Drawing.Size(20, 16)
        Me.C159.TabIndex = 162
        '
        'C157
        '
        Me.C157.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C157.Location = New System.Drawing.Point(293, 166)
        Me.C157.Name = "C157"
        Me.C157.Size = New System.Drawing.Size(20, 16)
        Me.C157.TabIndex = 161
        '
        'C155
        '
        Me.C155.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C155.Location = New System.Drawing.Point(293, 150)
        Me.C155.Name = "C155"
        Me.C155.Size = New System.Drawing.Size(20, 16)
        Me.C155.TabIndex = 160
        '
        'C153
        '
        Me.C153.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C153.Location = New System.Drawing.Point(293, 134)
        Me.C153.Name = "C153"
        Me.C153.Size = New System.Drawing.Size(20, 16)
        Me.C153.TabIndex = 159
        '
        'C151
        '
        Me.C151.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C151.Location = New System.Drawing.Point(293, 118)
        Me.C151.Name = "C151"
        Me.C151.Size = New System.Drawing.Size(20, 16)
        Me.C151.TabIndex = 158
        '
        'C158
        '
        Me.C158.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C158.Location = New System.Drawing.Point(293, 23)
        Me.C158.Name = "C158"
        Me.C158.Size = New System.Drawing.Size(20, 16)
        Me.C158.TabIndex = 157
        '
        'C156
        '
        Me.C156.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C156.Location = New System.Drawing.Point(293, 39)
        Me.C156.Name = "C156"
        Me.C156.Size = New System.Drawing.Size(20, 16)
        Me.C156.TabIndex = 156
        '
        'C154
        '
        Me.C154.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C154.Location = New System.Drawing.Point(293, 55)
        Me.C154.Name = "C154"
        Me.C154.Size = New System.Drawing.Size(20, 16)
        Me.C154.TabIndex = 155
        '
        'C152
        '
        Me.C152.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C152.Location = New System.Drawing.Point(293, 71)
        Me.C152.Name = "C152"
        Me.C152.Size = New System.Drawing.Size(20, 16)
        Me.C152.TabIndex = 154
        '
        'C150
        '
        Me.C150.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C150.Location = New System.Drawing.Point(293, 87)
        Me.C150.Name = "C150"
        Me.C150.Size = New System.Drawing.Size(20, 16)
        Me.C150.TabIndex = 153
        '
        'C169
        '
        Me.C169.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C169.Location = New System.Drawing.Point(313, 182)
        Me.C169.Name = "C169"
        Me.C169.Size = New System.Drawing.Size(20, 16)
        Me.C169.TabIndex = 172
        '
        'C167
        '
        Me.C167.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C167.Location = New System.Drawing.Point(313, 166)
        Me.C167.Name = "C167"
        Me.C167.Size = New System.Drawing.Size(20, 16)
        Me.C167.TabIndex = 171
        '
        'C165
        '
        Me.C165.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C165.Location = New System.Drawing.Point(313, 150)
        Me.C165.Name = "C165"
        Me.C165.Size = New System.Drawing.Size(20, 16)
        Me.C165.TabIndex = 170
        '
        'C163
        '
        Me.C163.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C163.Location = New System.Drawing.Point(313, 134)
        Me.C163.Name = "C163"
        Me.C163.Size = New System.Drawing.Size(20, 16)
        Me.C163.TabIndex = 169
        '
        'C161
        '
        Me.C161.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C161.Location = New System.Drawing.Point(313, 118)
        Me.C161.Name = "C161"
        Me.C161.Size = New System.Drawing.Size(20, 16)
        Me.C161.TabIndex = 168
        '
        'C168
        '
        Me.C168.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C168.Location = New System.Drawing.Point(313, 23)
        Me.C168.Name = "C168"
        Me.C168.Size = New System.Drawing.Size(20, 16)
        Me.C168.TabIndex = 167
        '
        'C166
        '
        Me.C166.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C166.Location = New System.Drawing.Point(313, 39)
        Me.C166.Name = "C166"
        Me.C166.Size = New System.Drawing.Size(20, 16)
        Me.C166.TabIndex = 166
        '
        'C164
        '
        Me.C164.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C164.Location = New System.Drawing.Point(313, 55)
        Me.C164.Name = "C164"
        Me.C164.Size = New System.Drawing.Size(20, 16)
        Me.C164.TabIndex = 165
        '
        'C162
        '
        Me.C162.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C162.Location = New System.Drawing.Point(313, 71)
        Me.C162.Name = "C162"
        Me.C162.Size = New System.Drawing.Size(20, 16)
        Me.C162.TabIndex = 164
        '
        'C160
        '
        Me.C160.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C160.Location = New System.Drawing.Point(313, 87)
        Me.C160.Name = "C160"
        Me.C160.Size = New System.Drawing.Size(20, 16)
        Me.C160.TabIndex = 163
        '
        'C179
        '
        Me.C179.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C179.Location = New System.Drawing.Point(333, 182)
        Me.C179.Name = "C179"
        Me.C179.Size = New System.Drawing.Size(20, 16)
        Me.C179.TabIndex = 182
        '
        'C177
        '
        Me.C177.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C177.Location = New System.Drawing.Point(333, 166)
        Me.C177.Name = "C177"
        Me.C177.Size = New System.Drawing.Size(20, 16)
        Me.C177.TabIndex = 181
        '
        'C175
        '
        Me.C175.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C175.Location = New System.Drawing.Point(333, 150)
        Me.C175.Name = "C175"
        Me.C175.Size = New System.Drawing.Size(20, 16)
        Me.C175.TabIndex = 180
        '
        'C173
        '
        Me.C173.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C173.Location = New System.Drawing.Point(333, 134)
        Me.C173.Name = "C173"
        Me.C173.Size = New System.Drawing.Size(20, 16)
        Me.C173.TabIndex = 179
        '
        'C171
        '
        Me.C171.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C171.Location = New System.Drawing.Point(333, 118)
        Me.C171.Name = "C171"
        Me.C171.Size = New System.Drawing.Size(20, 16)
        Me.C171.TabIndex = 178
        '
        'C178
        '
        Me.C178.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C178.Location = New System.Drawing.Point(333, 23)
        Me.C178.Name = "C178"
        Me.C178.Size = New System.Drawing.Size(20, 16)
        Me.C178.TabIndex = 177
        '
        'C176
        '
        Me.C176.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C176.Location = New System.Drawing.Point(333, 39)
        Me.C176.Name = "C176"
        Me.C176.Size = New System.Drawing.Size(20, 16)
        Me.C176.TabIndex = 176
        '
        'C174
        '
        Me.C174.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C174.Location = New System.Drawing.Point(333, 55)
        Me.C174.Name = "C174"
        Me.C174.Size = New System.Drawing.Size(20, 16)
        Me.C174.TabIndex = 175
        '
        'C172
        '
        Me.C172.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C172.Location = New System.Drawing.Point(333, 71)
        Me.C172.Name = "C172"
        Me.C172.Size = New System.Drawing.Size(20, 16)
        Me.C172.TabIndex = 174
        '
        'C170
        '
        Me.C170.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C170.Location = New System.Drawing.Point(333, 87)
        Me.C170.Name = "C170"
        Me.C170.Size = New System.Drawing.Size(20, 16)
        Me.C170.TabIndex = 173
        '
        'C189
        '
        Me.C189.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C189.Location = New System.Drawing.Point(353, 182)
        Me.C189.Name = "C189"
        Me.C189.Size = New System.Drawing.Size(20, 16)
        Me.C189.TabIndex = 192
        '
        'C187
        '
        Me.C187.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C187.Location = New System.Drawing.Point(353, 166)
        Me.C187.Name = "C187"
        Me.C187.Size = New System.Drawing.Size(20, 16)
        Me.C187.TabIndex = 191
        '
        'C185
        '
        Me.C185.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C185.Location = New System.Drawing.Point(353, 150)
        Me.C185.Name = "C185"
        Me.C185.Size = New System.Drawing.Size(20, 16)
        Me.C185.TabIndex = 190
        '
        'C183
        '
        Me.C183.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C183.Location = New System.Drawing.Point(353, 134)
        Me.C183.Name = "C183"
        Me.C183.Size = New System.Drawing.Size(20, 16)
        Me.C183.TabIndex = 189
        '
        'C181
        '
        Me.C181.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C181.Location = New System.Drawing.Point(353, 118)
        Me.C181.Name = "C181"
        Me.C181.Size = New System.Drawing.Size(20, 16)
        Me.C181.TabIndex = 188
        '
        'C188
        '
        Me.C188.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C188.Location = New System.Drawing.Point(353, 23)
        Me.C188.Name = "C188"
        Me.C188.Size = New System.Drawing.Size(20, 16)
        Me.C188.TabIndex = 187
        '
        'C186
        '
        Me.C186.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C186.Location = New System.Drawing.Point(353, 39)
        Me.C186.Name = "C186"
        Me.C186.Size = New System.Drawing.Size(20, 16)
        Me.C186.TabIndex = 186
        '
        'C184
        '
        Me.C184.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C184.Location = New System.Drawing.Point(353, 55)
        Me.C184.Name = "C184"
        Me.C184.Size = New System.Drawing.Size(20, 16)
        Me.C184.TabIndex = 185
        '
        'C182
        '
        Me.C182.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C182.Location = New System.Drawing.Point(353, 71)
        Me.C182.Name = "C182"
        Me.C182.Size = New System.Drawing.Size(20, 16)
        Me.C182.TabIndex = 184
        '
        'C180
        '
        Me.C180.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C180.Location = New System.Drawing.Point(353, 87)
        Me.C180.Name = "C180"
        Me.C180.Size = New System.Drawing.Size(20, 16)
        Me.C180.TabIndex = 183
        '
        'C199
        '
        Me.C199.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C199.Location = New System.Drawing.Point(373, 182)
        Me.C199.Name = "C199"
        Me.C199.Size = New System.Drawing.Size(20, 16)
        Me.C199.TabIndex = 202
        '
        'C197
        '
        Me.C197.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C197.Location = New System.Drawing.Point(373, 166)
        Me.C197.Name = "C197"
        Me.C197.Size = New System.Drawing.Size(20, 16)
        Me.C197.TabIndex = 201
        '
        'C195
        '
        Me.C195.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C195.Location = New System.Drawing.Point(373, 150)
        Me.C195.Name = "C195"
        Me.C195.Size = New System.Drawing.Size(20, 16)
        Me.C195.TabIndex = 200
        '
        'C193
        '
        Me.C193.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C193.Location = New System.Drawing.Point(373, 134)
        Me.C193.Name = "C193"
        Me.C193.Size = New System.Drawing.Size(20, 16)
        Me.C193.TabIndex = 199
        '
        'C191
        '
        Me.C191.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C191.Location = New System.Drawing.Point(373, 118)
        Me.C191.Name = "C191"
        Me.C191.Size = New System.Drawing.Size(20, 16)
        Me.C191.TabIndex = 198
        '
        'C198
        '
        Me.C198.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C198.Location = New System.Drawing.Point(373, 23)
        Me.C198.Name = "C198"
        Me.C198.Size = New System.Drawing.Size(20, 16)
        Me.C198.TabIndex = 197
        '
        'C196
        '
        Me.C196.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C196.Location = New System.Drawing.Point(373, 39)
        Me.C196.Name = "C196"
        Me.C196.Size = New System.Drawing.Size(20, 16)
        Me.C196.TabIndex = 196
        '
        'C194
        '
        Me.C194.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C194.Location = New System.Drawing.Point(373, 55)
        Me.C194.Name = "C194"
        Me.C194.Size = New System.Drawing.Size(20, 16)
        Me.C194.TabIndex = 195
        '
        'C192
        '
        Me.C192.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C192.Location = New System.Drawing.Point(373, 71)
        Me.C192.Name = "C192"
        Me.C192.Size = New System.Drawing.Size(20, 16)
        Me.C192.TabIndex = 194
        '
        'C190
        '
        Me.C190.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C190.Location = New System.Drawing.Point(373, 87)
        Me.C190.Name = "C190"
        Me.C190.Size = New System.Drawing.Size(20, 16)
        Me.C190.TabIndex = 193
        '
        'C209
        '
        Me.C209.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C209.Location = New System.Drawing.Point(393, 182)
        Me.C209.Name = "C209"
        Me.C209.Size = New System.Drawing.Size(20, 16)
        Me.C209.TabIndex = 212
        '
        'C207
        '
        Me.C207.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C207.Location = New System.Drawing.Point(393, 166)
        Me.C207.Name = "C207"
        Me.C207.Size = New System.Drawing.Size(20, 16)
        Me.C207.TabIndex = 211
        '
        'C205
        '
        Me.C205.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C205.Location = New System.Drawing.Point(393, 150)
        Me.C205.Name = "C205"
        Me.C205.Size = New System.Drawing.Size(20, 16)
        Me.C205.TabIndex = 210
        '
        'C203
        '
        Me.C203.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C203.Location = New System.Drawing.Point(393, 134)
        Me.C203.Name = "C203"
        Me.C203.Size = New System.Drawing.Size(20, 16)
        Me.C203.TabIndex = 209
        '
        'C201
        '
        Me.C201.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C201.Location = New System.Drawing.Point(393, 118)
        Me.C201.Name = "C201"
        Me.C201.Size = New System.Drawing.Size(20, 16)
        Me.C201.TabIndex = 208
        '
        'C208
        '
        Me.C208.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C208.Location = New System.Drawing.Point(393, 23)
        Me.C208.Name = "C208"
        Me.C208.Size = New System.Drawing.Size(20, 16)
        Me.C208.TabIndex = 207
        '
        'C206
        '
        Me.C206.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C206.Location = New System.Drawing.Point(393, 39)
        Me.C206.Name = "C206"
        Me.C206.Size = New System.Drawing.Size(20, 16)
        Me.C206.TabIndex = 206
        '
        'C204
        '
        Me.C204.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C204.Location = New System.Drawing.Point(393, 55)
        Me.C204.Name = "C204"
        Me.C204.Size = New System.Drawing.Size(20, 16)
        Me.C204.TabIndex = 205
        '
        'C202
        '
        Me.C202.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C202.Location = New System.Drawing.Point(393, 71)
        Me.C202.Name = "C202"
        Me.C202.Size = New System.Drawing.Size(20, 16)
        Me.C202.TabIndex = 204
        '
        'C200
        '
        Me.C200.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C200.Location = New System.Drawing.Point(393, 87)
        Me.C200.Name = "C200"
        Me.C200.Size = New System.Drawing.Size(20, 16)
        Me.C200.TabIndex = 203
        '
        'C219
        '
        Me.C219.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C219.Location = New System.Drawing.Point(413, 182)
        Me.C219.Name = "C219"
        Me.C219.Size = New System.Drawing.Size(20, 16)
        Me.C219.TabIndex = 222
        '
        'C217
        '
        Me.C217.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C217.Location = New System.Drawing.Point(413, 166)
        Me.C217.Name = "C217"
        Me.C217.Size = New System.Drawing.Size(20, 16)
        Me.C217.TabIndex = 221
        '
        'C215
        '
        Me.C215.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C215.Location = New System.Drawing.Point(413, 150)
        Me.C215.Name = "C215"
        Me.C215.Size = New System.Drawing.Size(20, 16)
        Me.C215.TabIndex = 220
        '
        'C213
        '
        Me.C213.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C213.Location = New System.Drawing.Point(413, 134)
        Me.C213.Name = "C213"
        Me.C213.Size = New System.Drawing.Size(20, 16)
        Me.C213.TabIndex = 219
        '
        'C211
        '
        Me.C211.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C211.Location = New System.Drawing.Point(413, 118)
        Me.C211.Name = "C211"
        Me.C211.Size = New System.Drawing.Size(20, 16)
        Me.C211.TabIndex = 218
        '
        'C218
        '
        Me.C218.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C218.Location = New System.Drawing.Point(413, 23)
        Me.C218.Name = "C218"
        Me.C218.Size = New System.Drawing.Size(20, 16)
        Me.C218.TabIndex = 217
        '
        'C216
        '
        Me.C216.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C216.Location = New System.Drawing.Point(413, 39)
        Me.C216.Name = "C216"
        Me.C216.Size = New System.Drawing.Size(20, 16)
        Me.C216.TabIndex = 216
        '
        'C214
        '
        Me.C214.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C214.Location = New System.Drawing.Point(413, 55)
        Me.C214.Name = "C214"
        Me.C214.Size = New System.Drawing.Size(20, 16)
        Me.C214.TabIndex = 215
        '
        'C212
        '
        Me.C212.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C212.Location = New System.Drawing.Point(413, 71)
        Me.C212.Name = "C212"
        Me.C212.Size = New System.Drawing.Size(20, 16)
        Me.C212.TabIndex = 214
        '
        'C210
        '
        Me.C210.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C210.Location = New System.Drawing.Point(413, 87)
        Me.C210.Name = "C210"
        Me.C210.Size = New System.Drawing.Size(20, 16)
        Me.C210.TabIndex = 213
        '
        'C229
        '
        Me.C229.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C229.Location = New System.Drawing.Point(433, 182)
        Me.C229.Name = "C229"
        Me.C229.Size = New System.Drawing.Size(20, 16)
        Me.C229.TabIndex = 232
        '
        'C227
        '
        Me.C227.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C227.Location = New System.Drawing.Point(433, 166)
        Me.C227.Name = "C227"
        Me.C227.Size = New System.Drawing.Size(20, 16)
        Me.C227.TabIndex = 231
        '
        'C225
        '
        Me.C225.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C225.Location = New System.Drawing.Point(433, 150)
        Me.C225.Name = "C225"
        Me.C225.Size = New System.Drawing.Size(20, 16)
        Me.C225.TabIndex = 230
        '
        'C223
        '
        Me.C223.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C223.Location = New System.Drawing.Point(433, 134)
        Me.C223.Name = "C223"
        Me.C223.Size = New System.Drawing.Size(20, 16)
        Me.C223.TabIndex = 229
        '
        'C221
        '
        Me.C221.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C221.Location = New System.Drawing.Point(433, 118)
        Me.C221.Name = "C221"
        Me.C221.Size = New System.Drawing.Size(20, 16)
        Me.C221.TabIndex = 228
        '
        'C228
        '
        Me.C228.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C228.Location = New System.Drawing.Point(433, 23)
        Me.C228.Name = "C228"
        Me.C228.Size = New System.Drawing.Size(20, 16)
        Me.C228.TabIndex = 227
        '
        'C226
        '
        Me.C226.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C226.Location = New System.Drawing.Point(433, 39)
        Me.C226.Name = "C226"
        Me.C226.Size = New System.Drawing.Size(20, 16)
        Me.C226.TabIndex = 226
        '
        'C224
        '
        Me.C224.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C224.Location = New System.Drawing.Point(433, 55)
        Me.C224.Name = "C224"
        Me.C224.Size = New System.Drawing.Size(20, 16)
        Me.C224.TabIndex = 225
        '
        'C222
        '
        Me.C222.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C222.Location = New System.Drawing.Point(433, 71)
        Me.C222.Name = "C222"
        Me.C222.Size = New System.Drawing.Size(20, 16)
        Me.C222.TabIndex = 224
        '
        'C220
        '
        Me.C220.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C220.Location = New System.Drawing.Point(433, 87)
        Me.C220.Name = "C220"
        Me.C220.Size = New System.Drawing.Size(20, 16)
        Me.C220.TabIndex = 223
        '
        'C239
        '
        Me.C239.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C239.Location = New System.Drawing.Point(453, 182)
        Me.C239.Name = "C239"
        Me.C239.Size = New System.Drawing.Size(20, 16)
        Me.C239.TabIndex = 242
        '
        'C237
        '
        Me.C237.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C237.Location = New System.Drawing.Point(453, 166)
        Me.C237.Name = "C237"
        Me.C237.Size = New System.Drawing.Size(20, 16)
        Me.C237.TabIndex = 241
        '
        'C235
        '
        Me.C235.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C235.Location = New System.Drawing.Point(453, 150)
        Me.C235.Name = "C235"
        Me.C235.Size = New System.Drawing.Size(20, 16)
        Me.C235.TabIndex = 240
        '
        'C233
        '
        Me.C233.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C233.Location = New System.Drawing.Point(453, 134)
        Me.C233.Name = "C233"
        Me.C233.Size = New System.Drawing.Size(20, 16)
        Me.C233.TabIndex = 239
        '
        'C231
        '
        Me.C231.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C231.Location = New System.Drawing.Point(453, 118)
        Me.C231.Name = "C231"
        Me.C231.Size = New System.Drawing.Size(20, 16)
        Me.C231.TabIndex = 238
        '
        'C238
        '
        Me.C238.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C238.Location = New System.Drawing.Point(453, 23)
        Me.C238.Name = "C238"
        Me.C238.Size = New System.Drawing.Size(20, 16)
        Me.C238.TabIndex = 237
        '
        'C236
        '
        Me.C236.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C236.Location = New System.Drawing.Point(453, 39)
        Me.C236.Name = "C236"
        Me.C236.Size = New System.Drawing.Size(20, 16)
        Me.C236.TabIndex = 236
        '
        'C234
        '
        Me.C234.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C234.Location = New System.Drawing.Point(453, 55)
        Me.C234.Name = "C234"
        Me.C234.Size = New System.Drawing.Size(20, 16)
        Me.C234.TabIndex = 235
        '
        'C232
        '
        Me.C232.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C232.Location = New System.Drawing.Point(453, 71)
        Me.C232.Name = "C232"
        Me.C232.Size = New System.Drawing.Size(20, 16)
        Me.C232.TabIndex = 234
        '
        'C230
        '
        Me.C230.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C230.Location = New System.Drawing.Point(453, 87)
        Me.C230.Name = "C230"
        Me.C230.Size = New System.Drawing.Size(20, 16)
        Me.C230.TabIndex = 233
        '
        'C249
        '
        Me.C249.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C249.Location = New System.Drawing.Point(473, 182)
        Me.C249.Name = "C249"
        Me.C249.Size = New System.Drawing.Size(20, 16)
        Me.C249.TabIndex = 252
        '
        'C247
        '
        Me.C247.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C247.Location = New System.Drawing.Point(473, 166)
        Me.C247.Name = "C247"
        Me.C247.Size = New System.Drawing.Size(20, 16)
        Me.C247.TabIndex = 251
        '
        'C245
        '
        Me.C245.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C245.Location = New System.Drawing.Point(473, 150)
        Me.C245.Name = "C245"
        Me.C245.Size = New System.Drawing.Size(20, 16)
        Me.C245.TabIndex = 250
        '
        'C243
        '
        Me.C243.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C243.Location = New System.Drawing.Point(473, 134)
        Me.C243.Name = "C243"
        Me.C243.Size = New System.Drawing.Size(20, 16)
        Me.C243.TabIndex = 249
        '
        'C241
        '
        Me.C241.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C241.Location = New System.Drawing.Point(473, 118)
        Me.C241.Name = "C241"
        Me.C241.Size = New System.Drawing.Size(20, 16)
        Me.C241.TabIndex = 248
        '
        'C248
        '
        Me.C248.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C248.Location = New System.Drawing.Point(473, 23)
        Me.C248.Name = "C248"
        Me.C248.Size = New System.Drawing.Size(20, 16)
        Me.C248.TabIndex = 247
        '
        'C246
        '
        Me.C246.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C246.Location = New System.Drawing.Point(473, 39)
        Me.C246.Name = "C246"
        Me.C246.Size = New System.Drawing.Size(20, 16)
        Me.C246.TabIndex = 246
        '
        'C244
        '
        Me.C244.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C244.Location = New System.Drawing.Point(473, 55)
        Me.C244.Name = "C244"
        Me.C244.Size = New System.Drawing.Size(20, 16)
        Me.C244.TabIndex = 245
        '
        'C242
        '
        Me.C242.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C242.Location = New System.Drawing.Point(473, 71)
        Me.C242.Name = "C242"
        Me.C242.Size = New System.Drawing.Size(20, 16)
        Me.C242.TabIndex = 244
        '
        'C240
        '
        Me.C240.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C240.Location = New System.Drawing.Point(473, 87)
        Me.C240.Name = "C240"
        Me.C240.Size = New System.Drawing.Size(20, 16)
        Me.C240.TabIndex = 243
        '
        'C255
        '
        Me.C255.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C255.Location = New System.Drawing.Point(499, 103)
        Me.C255.Name = "C255"
        Me.C255.Size = New System.Drawing.Size(20, 16)
        Me.C255.TabIndex = 258
        '
        'C254
        '
        Me.C254.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C254.Location = New System.Drawing.Point(499, 119)
        Me.C254.Name = "C254"
        Me.C254.Size = New System.Drawing.Size(20, 16)
        Me.C254.TabIndex = 257
        '
        'C253
        '
        Me.C253.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C253.Location = New System.Drawing.Point(499, 135)
        Me.C253.Name = "C253"
        Me.C253.Size = New System.Drawing.Size(20, 16)
        Me.C253.TabIndex = 256
        '
        'C252
        '
        Me.C252.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C252.Location = New System.Drawing.Point(499, 151)
        Me.C252.Name = "C252"
        Me.C252.Size = New System.Drawing.Size(20, 16)
        Me.C252.TabIndex = 255
        '
        'C251
        '
        Me.C251.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C251.Location = New System.Drawing.Point(499, 167)
        Me.C251.Name = "C251"
        Me.C251.Size = New System.Drawing.Size(20, 16)
        Me.C251.TabIndex = 254
        '
        'C250
        '
        Me.C250.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C250.Location = New System.Drawing.Point(499, 183)
        Me.C250.Name = "C250"
        Me.C250.Size = New System.Drawing.Size(20, 16)
        Me.C250.TabIndex = 253
        '
        'N_COLOR
        '
        Me.N_COLOR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.N_COLOR.Location = New System.Drawing.Point(269, 238)
        Me.N_COLOR.Name = "N_COLOR"
        Me.N_COLOR.Size = New System.Drawing.Size(40, 36)
        Me.N_COLOR.TabIndex = 259
        '
        'TX1
        '
        Me.TX1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TX1.Location = New System.Drawing.Point(317, 256)
        Me.TX1.Name = "TX1"
        Me.TX1.Size = New System.Drawing.Size(75, 19)
        Me.TX1.TabIndex = 260
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(315, 238)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 12)
        Me.Label3.TabIndex = 261
        Me.Label3.Text = "色番号："
        '
        'SELECT_TX
        '
        Me.SELECT_TX.AutoSize = True
        Me.SELECT_TX.Location = New System.Drawing.Point(212, 210)
        Me.SELECT_TX.Name = "SELECT_TX"
        Me.SELECT_TX.Size = New System.Drawing.Size(47, 12)
        Me.SELECT_TX.TabIndex = 262
        Me.SELECT_TX.Text = "SELECT"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 250)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 12)
        Me.Label4.TabIndex = 263
        Me.Label4.Text = "ユーザー色："
        '
        'C256
        '
        Me.C256.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C256.Location = New System.Drawing.Point(13, 265)
        Me.C256.Name = "C256"
        Me.C256.Size = New System.Drawing.Size(20, 16)
        Me.C256.TabIndex = 264
        '
        'C257
        '
        Me.C257.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C257.Location = New System.Drawing.Point(33, 265)
        Me.C257.Name = "C257"
        Me.C257.Size = New System.Drawing.Size(20, 16)
        Me.C257.TabIndex = 265
        '
        'C258
        '
        Me.C258.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C258.Location = New System.Drawing.Point(53, 265)
        Me.C258.Name = "C258"
        Me.C258.Size = New System.Drawing.Size(20, 16)
        Me.C258.TabIndex = 266
        '
        'C259
        '
        Me.C259.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C259.Location = New System.Drawing.Point(73, 265)
        Me.C259.Name = "C259"
        Me.C259.Size = New System.Drawing.Size(20, 16)
        Me.C259.TabIndex = 267
        '
        'C260
        '
        Me.C260.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C260.Location = New System.Drawing.Point(93, 265)
        Me.C260.Name = "C260"
        Me.C260.Size = New System.Drawing.Size(20, 16)
        Me.C260.TabIndex = 268
        '
        'C261
        '
        Me.C261.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C261.Location = New System.Drawing.Point(113, 265)
        Me.C261.Name = "C261"
        Me.C261.Size = New System.Drawing.Size(20, 16)
        Me.C261.TabIndex = 269
        '
        'C262
        '
        Me.C262.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C262.Location = New System.Drawing.Point(133, 265)
        Me.C262.Name = "C262"
        Me.C262.Size = New System.Drawing.Size(20, 16)
        Me.C262.TabIndex = 270
        '
        'C263
        '
        Me.C263.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.C263.Location = New System.Drawing.Point(153, 265)
        Me.C263.Name = "C263"
        Me.C263.Size = New System.Drawing.Size(20, 16)
        Me.C263.TabIndex = 271
        '
        'fmCOLOR_DLG
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(529, 309)
        Me.Controls.Add(Me.C263)
        Me.Controls.Add(Me.C262)
        Me.Controls.Add(Me.C261)
        Me.Controls.Add(Me.C260)
        Me.Controls.Add(Me.C259)
        Me.Controls.Add(Me.C258)
        Me.Controls.Add(Me.C257)
        Me.Controls.Add(Me.C256)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.SELECT_TX)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TX1)
        Me.Controls.Add(Me.N_COLOR)
        Me.Controls.Add(Me.C255)
        Me.Controls.Add(Me.C254)
        Me.Controls.Add(Me.C253)
        Me.Controls.Add(Me.C252)
        Me.Controls.Add(Me.C251)
        Me.Controls.Add(Me.C250)
        Me.Controls.Add(Me.C249)
        Me.Controls.Add(Me.C247)
        Me.Controls.Add(Me.C245)
        Me.Controls.Add(Me.C243)
        Me.Controls.Add(Me.C241)
        Me.Controls.Add(Me.C248)
        Me.Controls.Add(Me.C246)
        Me.Controls.Add(Me.C244)
        Me.Controls.Add(Me.C242)
        Me.Controls.Add(Me.C240)
        Me.Controls.Add(Me.C239)
        Me.Controls.Add(Me.C237)
        Me.Controls.Add(Me.C235)
        Me.Controls.Add(Me.C233)
        Me.Controls.Add(Me.C231)
        Me.Controls.Add(Me.C238)
        Me.Controls.Add(Me.C236)
        Me.Controls.Add(Me.C234)
        Me.Controls.Add(Me.C232)
        Me.Controls.Add(Me.C230)
        Me.Controls.Add(Me.C229)
        Me.Controls.Add(Me.C227)
        Me.Controls.Add(Me.C225)
        Me.Controls.Add(Me.C223)
        Me.Controls.Add(Me.C221)
        Me.Controls.Add(Me.C228)
        Me.Controls.Add(Me.C226)
        Me.Controls.Add(Me.C224)
        Me.Controls.Add(Me.C222)
        Me.Controls.Add(Me.C220)
        Me.Controls.Add(Me.C219)
        Me.Controls.Add(Me.C217)
        Me.Controls.Add(Me.C215)
        Me.Controls.Add(Me.C213)
        Me.Controls.Add(Me.C211)
        Me.Controls.Add(Me.C218)
        Me.Controls.Add(Me.C216)
        Me.Controls.Add(Me.C214)
        Me.Controls.Add(Me.C212)
        Me.Controls.Add(Me.C210)
        Me.Controls.Add(Me.C209)
        Me.Controls.Add(Me.C207)
        Me.Controls.Add(Me.C205)
        Me.Controls.Add(Me.C203)
        Me.Controls.Add(Me.C201)
        Me.Controls.Add(Me.C208)
        Me.Controls.Add(Me.C206)
        Me.Controls.Add(Me.C204)
        Me.Controls.Add(Me.C202)
        Me.Controls.Add(Me.C200)
        Me.Controls.Add(Me.C199)
        Me.Controls.Add(Me.C197)
        Me.Controls.Add(Me.C195)
        Me.Controls.Add(Me.C193)
        Me.Controls.Add(Me.C191)
        Me.Controls.Add(Me.C198)
        Me.Controls.Add(Me.C196)
        Me.Controls.Add(Me.C194)
        Me.Controls.Add(Me.C192)
        Me.Controls.Add(Me.C190)
        Me.Controls.Add(Me.C189)
        Me.Controls.Add(Me.C187)
        Me.Controls.Add(Me.C185)
        Me.Controls.Add(Me.C183)
        Me.Controls.Add(Me.C181)
        Me.Controls.Add(Me.C188)
        Me.Controls.Add(Me.C186)
        Me.Controls.Add(Me.C184)
        Me.Controls.Add(Me.C182)
        Me.Controls.Add(Me.C180)
        Me.Controls.Add(Me.C179)
        Me.Controls.Add(Me.C177)
        Me.Controls.Add(Me.C175)
        Me.Controls.Add(Me.C173)
        Me.Controls.Add(Me.C171)
        Me.Controls.Add(Me.C178)
        Me.Controls.Add(Me.C176)
        Me.Controls.Add(Me.C174)
        Me.Controls.Add(Me.C172)
        Me.Controls.Add(Me.C170)
        Me.Controls.Add(Me.C169)
        Me.Controls.Add(Me.C167)
        Me.Controls.Add(Me.C165)
        Me.Controls.Add(Me.C163)
        Me.Controls.Add(Me.C161)
        Me.Controls.Add(Me.C168)
        Me.Controls.Add(Me.C166)
        Me.Controls.Add(Me.C164)
        Me.Controls.Add(Me.C162)
        Me.Controls.Add(Me.C160)
        Me.Controls.Add(Me.C159)
        Me.Controls.Add(Me.C157)
        Me.Controls.Add(Me.C155)
        Me.Controls.Add(Me.C153)
        Me.Controls.Add(Me.C151)
        Me.Controls.Add(Me.C158)
        Me.Controls.Add(Me.C156)
        Me.Controls.Add(Me.C154)
        Me.Controls.Add(Me.C152)
        Me.Controls.Add(Me.C150)
        Me.Controls.Add(Me.C149)
        Me.Controls.Add(Me.C147)
        Me.Controls.Add(Me.C145)
        Me.Controls.Add(Me.C143)
        Me.Controls.Add(Me.C141)
        Me.Controls.Add(Me.C148)
        Me.Controls.Add(Me.C146)
        Me.Controls.Add(Me.C144)
        Me.Controls.Add(Me.C142)
        Me.Controls.Add(Me.C140)
        Me.Controls.Add(Me.C139)
        Me.Controls.Add(Me.C137)
        Me.Controls.Add(Me.C135)
        Me.Controls.Add(Me.C133)
        Me.Controls.Add(Me.C131)
        Me.Controls.Add(Me.C138)
        Me.Controls.Add(Me.C136)
        Me.Controls.Add(Me.C134)
        Me.Controls.Add(Me.C132)
        Me.Controls.Add(Me.C130)
        Me.Controls.Add(Me.C129)
        Me.Controls.Add(Me.C127)
        Me.Controls.Add(Me.C125)
        Me.Controls.Add(Me.C123)
        Me.Controls.Add(Me.C121)
        Me.Controls.Add(Me.C128)
        Me.Controls.Add(Me.C126)
        Me.Controls.Add(Me.C124)
        Me.Controls.Add(Me.C122)
        Me.Controls.Add(Me.C120)
        Me.Controls.Add(Me.C119)
        Me.Controls.Add(Me.C117)
        Me.Controls.Add(Me.C115)
        Me.Controls.Add(Me.C113)
        Me.Controls.Add(Me.C111)
        Me.Controls.Add(Me.C118)
        Me.Controls.Add(Me.C116)
        Me.Controls.Add(Me.C114)
        Me.Controls.Add(Me.C112)
        Me.Controls.Add(Me.C110)
        Me.Controls.Add(Me.C109)
        Me.Controls.Add(Me.C107)
        Me.Controls.Add(Me.C105)
        Me.Controls.Add(Me.C103)
        Me.Controls.Add(Me.C101)
        Me.Controls.Add(Me.C108)
        Me.Controls.Add(Me.C106)
        Me.Controls.Add(Me.C104)
        Me.Controls.Add(Me.C102)
        Me.Controls.Add(Me.C100)
        Me.Controls.Add(Me.C99)
        Me.Controls.Add(Me.C97)
        Me.Controls.Add(Me.C95)
        Me.Controls.Add(Me.C93)
        Me.Controls.Add(Me.C91)
        Me.Controls.Add(Me.C98)
        Me.Controls.Add(Me.C96)
        Me.Controls.Add(Me.C94)
        Me.Controls.Add(Me.C92)
        Me.Controls.Add(Me.C90)
        Me.Controls.Add(Me.C89)
        Me.Controls.Add(Me.C87)
        Me.Controls.Add(Me.C85)
        Me.Controls.Add(Me.C83)
        Me.Controls.Add(Me.C81)
        Me.Controls.Add(Me.C88)
        Me.Controls.Add(Me.C86)
        Me.Controls.Add(Me.C84)
        Me.Controls.Add(Me.C82)
        Me.Controls.Add(Me.C80)
        Me.Controls.Add(Me.C79)
        Me.Controls.Add(Me.C77)
        Me.Controls.Add(Me.C75)
        Me.Controls.Add(Me.C73)
        Me.Controls.Add(Me.C71)
        Me.Controls.Add(Me.C78)
        Me.Controls.Add(Me.C76)
        Me.Controls.Add(Me.C74)
        Me.Controls.Add(Me.C72)
        Me.Controls.Add(Me.C70)
        Me.Controls.Add(Me.C69)
        Me.Controls.Add(Me.C67)
        Me.Controls.Add(Me.C65)
        Me.Controls.Add(Me.C63)
        Me.Controls.Add(Me.C61)
        Me.Controls.Add(Me.C68)
        Me.Controls.Add(Me.C66)
        Me.Controls.Add(Me.C64)
        Me.Controls.Add(Me.C62)
        Me.Controls.Add(Me.C60)
        Me.Controls.Add(Me.C59)
        Me.Controls.Add(Me.C57)
        Me.Controls.Add(Me.C55)
        Me.Controls.Add(Me.C53)
        Me.Controls.Add(Me.C51)
        Me.Controls.Add(Me.C58)
        Me.Controls.Add(Me.C56)
        Me.Controls.Add(Me.C54)
        Me.Controls.Add(Me.C52)
        Me.Controls.Add(Me.C50)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.C49)
        Me.Controls.Add(Me.C47)
        Me.Controls.Add(Me.C45)
        Me.Controls.Add(Me.C43)
        Me.Controls.Add(Me.C41)
        Me.Controls.Add(Me.C48)
        Me.Controls.Add(Me.C46)
        Me.Controls.Add(Me.C44)
        Me.Controls.Add(Me.C42)
        Me.Controls.Add(Me.C40)
        Me.Controls.Add(Me.C39)
        Me.Controls.Add(Me.C37)
        Me.Controls.Add(Me.C35)
        Me.Controls.Add(Me.C33)
        Me.Controls.Add(Me.C31)
        Me.Controls.Add(Me.C38)
        Me.Controls.Add(Me.C36)
        Me.Controls.Add(Me.C34)
        Me.Controls.Add(Me.C32)
        Me.Controls.Add(Me.C30)
        Me.Controls.Add(Me.C29)
        Me.Controls.Add(Me.C27)
        Me.Controls.Add(Me.C25)
        Me.Controls.Add(Me.C23)
        Me.Controls.Add(Me.C21)
        Me.Controls.Add(Me.C28)
        Me.Controls.Add(Me.C26)
        Me.Controls.Add(Me.C24)
        Me.Controls.Add(Me.C22)
        Me.Controls.Add(Me.C20)
        Me.Controls.Add(Me.C9)
        Me.Controls.Add(Me.C8)
        Me.Controls.Add(Me.C7)
        Me.Controls.Add(Me.C6)
        Me.Controls.Add(Me.C5)
        Me.Controls.Add(Me.C4)
        Me.Controls.Add(Me.C3)
        Me.Controls.Add(Me.C2)
        Me.Controls.Add(Me.C1)
        Me.Controls.Add(Me.C19)
        Me.Controls.Add(Me.C17)
        Me.Controls.Add(Me.C15)
        Me.Controls.Add(Me.C13)
        Me.Controls.Add(Me.C11)
        Me.Controls.Add(Me.C18)
        Me.Controls.Add(Me.C16)
        Me.Controls.Add(Me.C14)
        Me.Controls.Add(Me.C12)
        Me.Controls.Add(Me.C10)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fmCOLOR_DLG"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "色選択"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
