<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmSetup
    Inherits System.Windows.Forms.Form

    'Form は dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.chAtxt = New System.Windows.Forms.CheckBox
        Me.optType0 = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtnANum = New System.Windows.Forms.TextBox
        Me.txtZnum = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtnFNum = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.optType1 = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtsANum = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtsFNum = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.chAddstr = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtFot = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtHed = New System.Windows.Forms.TextBox
        Me.btn_can = New System.Windows.Forms.Button
        Me.btn_ok = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Frame2)
        Me.GroupBox1.Controls.Add(Me.Frame3)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(283, 171)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "タイプ"
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.chAtxt)
        Me.Frame2.Controls.Add(Me.optType0)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Controls.Add(Me.txtnANum)
        Me.Frame2.Controls.Add(Me.txtZnum)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.txtnFNum)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Location = New System.Drawing.Point(8, 18)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(268, 76)
        Me.Frame2.TabIndex = 1
        Me.Frame2.TabStop = False
        '
        'chAtxt
        '
        Me.chAtxt.AutoSize = True
        Me.chAtxt.Location = New System.Drawing.Point(158, 49)
        Me.chAtxt.Name = "chAtxt"
        Me.chAtxt.Size = New System.Drawing.Size(48, 16)
        Me.chAtxt.TabIndex = 18
        Me.chAtxt.Text = "全角"
        Me.chAtxt.UseVisualStyleBackColor = True
        '
        'optType0
        '
        Me.optType0.AutoSize = True
        Me.optType0.Location = New System.Drawing.Point(9, 0)
        Me.optType0.Name = "optType0"
        Me.optType0.Size = New System.Drawing.Size(47, 16)
        Me.optType0.TabIndex = 1
        Me.optType0.TabStop = True
        Me.optType0.Text = "数字"
        Me.optType0.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(156, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "増分："
        '
        'txtnANum
        '
        Me.txtnANum.Location = New System.Drawing.Point(197, 24)
        Me.txtnANum.Name = "txtnANum"
        Me.txtnANum.Size = New System.Drawing.Size(57, 19)
        Me.txtnANum.TabIndex = 17
        '
        'txtZnum
        '
        Me.txtZnum.Location = New System.Drawing.Point(87, 46)
        Me.txtZnum.Name = "txtZnum"
        Me.txtZnum.Size = New System.Drawing.Size(57, 19)
        Me.txtZnum.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 12)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "初期値："
        '
        'txtnFNum
        '
        Me.txtnFNum.Location = New System.Drawing.Point(87, 24)
        Me.txtnFNum.Name = "txtnFNum"
        Me.txtnFNum.Size = New System.Drawing.Size(57, 19)
        Me.txtnFNum.TabIndex = 13
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 12)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "ゼロ付桁数："
        '
        'Frame3
        '
        Me.Frame3.Controls.Add(Me.optType1)
        Me.Frame3.Controls.Add(Me.Label4)
        Me.Frame3.Controls.Add(Me.txtsANum)
        Me.Frame3.Controls.Add(Me.Label5)
        Me.Frame3.Controls.Add(Me.txtsFNum)
        Me.Frame3.Location = New System.Drawing.Point(8, 100)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(268, 58)
        Me.Frame3.TabIndex = 2
        Me.Frame3.TabStop = False
        '
        'optType1
        '
        Me.optType1.AutoSize = True
        Me.optType1.Location = New System.Drawing.Point(9, 0)
        Me.optType1.Name = "optType1"
        Me.optType1.Size = New System.Drawing.Size(47, 16)
        Me.optType1.TabIndex = 2
        Me.optType1.TabStop = True
        Me.optType1.Text = "文字"
        Me.optType1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(156, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 12)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "増分："
        '
        'txtsANum
        '
        Me.txtsANum.Location = New System.Drawing.Point(197, 24)
        Me.txtsANum.Name = "txtsANum"
        Me.txtsANum.Size = New System.Drawing.Size(57, 19)
        Me.txtsANum.TabIndex = 17
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 12)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "初期値："
        '
        'txtsFNum
        '
        Me.txtsFNum.Location = New System.Drawing.Point(81, 24)
        Me.txtsFNum.MaxLength = 8
        Me.txtsFNum.Name = "txtsFNum"
        Me.txtsFNum.Size = New System.Drawing.Size(57, 19)
        Me.txtsFNum.TabIndex = 13
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chAddstr)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.txtFot)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.txtHed)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 187)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(284, 61)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        '
        'chAddstr
        '
        Me.chAddstr.AutoSize = True
        Me.chAddstr.Location = New System.Drawing.Point(14, 0)
        Me.chAddstr.Name = "chAddstr"
        Me.chAddstr.Size = New System.Drawing.Size(60, 16)
        Me.chAddstr.TabIndex = 18
        Me.chAddstr.Text = "文字付"
        Me.chAddstr.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(153, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 12)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "接尾語："
        '
        'txtFot
        '
        Me.txtFot.Location = New System.Drawing.Point(206, 24)
        Me.txtFot.MaxLength = 8
        Me.txtFot.Name = "txtFot"
        Me.txtFot.Size = New System.Drawing.Size(57, 19)
        Me.txtFot.TabIndex = 17
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 12)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "接頭語："
        '
        'txtHed
        '
        Me.txtHed.Location = New System.Drawing.Point(90, 24)
        Me.txtHed.MaxLength = 8
        Me.txtHed.Name = "txtHed"
        Me.txtHed.Size = New System.Drawing.Size(57, 19)
        Me.txtHed.TabIndex = 13
        '
        'btn_can
        '
        Me.btn_can.Location = New System.Drawing.Point(178, 261)
        Me.btn_can.Name = "btn_can"
        Me.btn_can.Size = New System.Drawing.Size(62, 28)
        Me.btn_can.TabIndex = 5
        Me.btn_can.Text = "キャンセル"
        Me.btn_can.UseVisualStyleBackColor = True
        '
        'btn_ok
        '
        Me.btn_ok.Location = New System.Drawing.Point(79, 261)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(62, 28)
        Me.btn_ok.TabIndex = 4
        Me.btn_ok.Text = "OK"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'fmSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(306, 301)
        Me.Controls.Add(Me.btn_can)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "fmSetup"
        Me.Text = "連続値設定"
        Me.GroupBox1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optType1 As System.Windows.Forms.RadioButton
    Friend WithEvents optType0 As System.Windows.Forms.RadioButton
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtZnum As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtnFNum As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chAtxt As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtnANum As System.Windows.Forms.TextBox
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtsANum As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtsFNum As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chAddstr As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtFot As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtHed As System.Windows.Forms.TextBox
    Friend WithEvents btn_can As System.Windows.Forms.Button
    Friend WithEvents btn_ok As System.Windows.Forms.Button
End Class
