''' <summary>
''' A settings dialog that edits one comma-separated string of ten fields held in strArray, which
''' the caller sets before showing the form and reads after it closes. fmSetup_Load splits that
''' string, fills the controls and keeps each loaded value so the Leave handlers can restore it when
''' input is rejected. Two radio buttons switch between two groups of inputs through EnableFrame. OK
''' rebuilds strArray from the controls in the same field order, while Cancel puts back the string
''' saved at load.
''' </summary>
Public Class fmSetup

    ''' <summary>
    ''' Loaded field values, kept as the text to restore when a Leave check rejects an entry.
    ''' </summary>
    Private strNFnum As String
    Private strNAnum As String
    Private strZnum As String
    Private strSFnum As String
    Private strSAnum As String
    Private colRUpd As Collection
    Public strArray As String = ""
    ''' <summary>
    ''' Copy of strArray taken at load, so Cancel hands back the caller's input unchanged.
    ''' </summary>
    Private strArrayOrg As String = ""

    ''' <summary>
    ''' True enables the first group (Label1-3, the three number boxes and chAtxt) and disables the
    ''' second (Label4-5, txtsFNum, txtsANum); False does the reverse, so only one group is editable
    ''' at a time.
    ''' </summary>
    Private Sub EnableFrame(ByVal Flg As Boolean)
        Label1.Enabled = Flg
        Label2.Enabled = Flg
        Label3.Enabled = Flg
        txtnFNum.Enabled = Flg
        txtnANum.Enabled = Flg
        txtZnum.Enabled = Flg
        chAtxt.Enabled = Flg

        Label4.Enabled = Not (Flg)
        Label5.Enabled = Not (Flg)
        txtsFNum.Enabled = Not (Flg)
        txtsANum.Enabled = Not (Flg)
    End Sub

    Private Sub optType0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optType0.CheckedChanged
        If (optType0.Checked = True) Then
            EnableFrame(True)
            ' Clearing the other option keeps the pair exclusive; this raises optType1's handler,
            ' which does nothing because its own check is now False.
            optType1.Checked = False
        End If
    End Sub

    Private Sub optType1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optType1.CheckedChanged
        If (optType1.Checked = True) Then
            EnableFrame(False)
            optType0.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the text is numeric and within Snum..Lnum inclusive; otherwise it
    ''' shows an error, puts FailNum back and returns False. For example, "130" in txtZnum (0..125)
    ''' reverts to the loaded value.
    ''' </summary>
    Private Function ChInputNum(ByVal txtObj As TextBox, ByVal Snum As Long, ByVal Lnum As Long, ByVal FailNum As String) As Boolean

        If (IsNumeric(txtObj.Text) = False) Then
            Dim res As Long = MsgBox("数値を入力してください。", MsgBoxStyle.Critical, "連続値設定")
            txtObj.Text = FailNum
            ChInputNum = False
            Exit Function
        Else
            If (Val(txtObj.Text) > Lnum Or Val(txtObj.Text) < Snum) Then
                Dim res As Long = MsgBox("数値の入力は " & Snum & " から " & Lnum & "までです。", MsgBoxStyle.Critical, "連続値設定")
                txtObj.Text = FailNum
                ChInputNum = False
                Exit Function
            End If
        End If

        ChInputNum = True
    End Function
    Private Sub txtnFNum_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtnFNum.Leave
        ' The return value is ignored; the only effect of a failed check is the reset to the
        ' loaded value.
        ChInputNum(txtnFNum, 1, 100, strNFnum)
    End Sub

    Private Sub txtnANum_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtnANum.Leave
        ChInputNum(txtnANum, 1, 99999, strNAnum)
    End Sub

    Private Sub txtZnum_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtZnum.Leave
        ChInputNum(txtZnum, 0, 125, strZnum)
    End Sub

    Private Sub txtsFNum_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtsFNum.Leave
        ' This field is free text, not a number: it is trimmed, an empty entry reverts silently,
        ' and more than 8 characters reverts after a message instead of being cut.
        txtsFNum.Text = Trim(txtsFNum.Text)

        If (txtsFNum.Text.Length < 1) Then
            txtsFNum.Text = strSFnum
            Exit Sub
        Else
            If (txtsFNum.Text.Length > 8) Then
                MsgBox("8文字以内で入力してください", MsgBoxStyle.Critical, "連続値設定")
                txtsFNum.Text = strSFnum
                Exit Sub
            End If
        End If
    End Sub

    Private Sub txtsANum_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtsANum.Leave
        ChInputNum(txtsANum, 1, 100, strSAnum)
    End Sub

    Private Sub txtHed_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHed.Leave
        ' Length counts characters, not bytes; longer text is cut to its first 8 characters after
        ' the message.
        If txtHed.Text.Length > 8 Then
            MsgBox("最大入力文字数は半角8文字までです。" & vbLf & "文字を切り詰めます。", MsgBoxStyle.Critical, "連続値設定")
            txtHed.Text = txtHed.Text.Substring(0, 8)
        End If
    End Sub

    Private Sub txtFot_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFot.Leave
        If txtFot.Text.Length > 8 Then
            MsgBox("最大入力文字数は半角8文字までです。" & vbLf & "文字を切り詰めます。", MsgBoxStyle.Critical, "連続値設定")
            txtFot.Text = txtFot.Text.Substring(0, 8)
        End If
    End Sub

    Private Sub chAddstr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chAddstr.CheckedChanged
        ' The header and footer boxes are editable only while the check box is ticked.
        txtHed.Enabled = chAddstr.Checked
        txtFot.Enabled = chAddstr.Checked
        Label6.Enabled = chAddstr.Checked
        Label7.Enabled = chAddstr.Checked
    End Sub

    Private Sub chAtxt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chAtxt.KeyDown

        ' Enter toggles the check box, the same as a click.
        If (e.KeyCode = Keys.Enter) Then
            If (chAtxt.Checked = False) Then
                chAtxt.Checked = True
            Else
                chAtxt.Checked = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes ten fields in the order Load reads them: type flag, three numbers, chAtxt flag,
    ''' txtsFNum, txtsANum, chAddstr flag, header, footer; e.g. "1,1,10,0,0,A,1,1,X,Y".
    ''' </summary>
    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click

        '選択？
        If (optType0.Checked = True) Then
            strArray = "1,"
        Else
            strArray = "0,"
        End If

        strArray = strArray & txtnFNum.Text & "," & txtnANum.Text & "," & txtZnum.Text & ","

        If (chAtxt.Checked = True) Then
            strArray = strArray & "1,"
        Else
            strArray = strArray & "0,"
        End If
        strArray = strArray & txtsFNum.Text & "," & txtsANum.Text & ","

        '文字付：１/　付けない：０
        If (chAddstr.Checked = True) Then
            strArray = strArray & "1,"
        Else
            strArray = strArray & "0,"
        End If

        ' Only the header and footer are trimmed here; the other text boxes are written as they
        ' stand.
        strArray = strArray & Trim(txtHed.Text) & "," & Trim(txtFot.Text)

        Me.Close()
    End Sub

    Private Sub btn_can_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_can.Click

        ' Cancel discards edits by restoring the string saved in fmSetup_Load.
        strArray = strArrayOrg
        Me.Close()
    End Sub

    Private Sub fmSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The enabled state is synced by hand because setting Checked to its current value raises
        ' no CheckedChanged; field 7 later fires the handler only when it sets True.
        chAddstr.Checked = False

        txtHed.Enabled = chAddstr.Checked
        txtFot.Enabled = chAddstr.Checked
        Label6.Enabled = chAddstr.Checked
        Label7.Enabled = chAddstr.Checked

        strArrayOrg = strArray

        ' At least ten fields are needed, and fields 0, 4 and 7 must convert with CInt, or Load
        ' throws.
        Dim arryRet() As String = strArray.Split(","c)

        ' Checking a radio button here runs its handler, which calls EnableFrame. A non-zero flag
        ' means numbers (optType0), as btn_ok_Click writes it.
        If (CInt(arryRet(0)) <> 0) Then
            optType0.Checked = True
        Else
            optType1.Checked = True
            ' Mono checks the radio button that takes the focus when the dialog opens.
            ActiveControl = optType1
        End If

        txtnFNum.Text = arryRet(1)
        ' Each loaded value is also stored as the fallback that the Leave handlers restore.
        strNFnum = arryRet(1)

        txtnANum.Text = arryRet(2)
        strNAnum = arryRet(2)

        txtZnum.Text = arryRet(3)
        strZnum = arryRet(3)

        If (CInt(arryRet(4)) <> 0) Then
            chAtxt.Checked = True
        Else
            chAtxt.Checked = False

        End If

        txtsFNum.Text = arryRet(5)
        strSFnum = arryRet(5)

        txtsANum.Text = arryRet(6)
        strSAnum = arryRet(6)

        If (CInt(arryRet(7)) <> 0) Then
            chAddstr.Checked = True
        Else
            chAddstr.Checked = False
        End If

        txtHed.Text = arryRet(8)
        txtFot.Text = arryRet(9)
    End Sub
End Class
