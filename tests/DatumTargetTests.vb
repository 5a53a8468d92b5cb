Imports DatumTarget

Public Class DatumTargetTests
    Const Settings As String = "[2BAL]" & vbCrLf & "Opt1=0" & vbCrLf & "Opt2=1" & vbCrLf & "TextU=データム" & vbCrLf & "TextD=B" & vbCrLf &
        "SIZE=12" & vbCrLf & "Bal2U=1,8,2,3,0,65,1,0,,," & vbCrLf & "ChSymb=1" & vbCrLf & "LColor=3" & vbCrLf & "TColor=5" & vbCrLf

    <Fact>
    Public Sub OpeningRestoresSettingsAndCancelWritesThemBack()
        Using s As New Session(Settings)
            Dim frm = s.Start(New fmMain)
            Assert.True(frm.Option1_1.Checked)
            Assert.True(frm.Option2_0.Checked)
            Assert.Equal("データム", frm.Text1.Text)
            Assert.Equal("12", frm.MakrSize.Text)
            Assert.True(frm.chkSymbol.Checked)
            Assert.Equal(2, frm.CmbLineColor.SelectedIndex)
            Assert.Equal(4, frm.CmbMojiColor.SelectedIndex)
            Assert.False(s.Cad.Enable)

            frm.Text1.Text = "日本語"
            frm.MakrSize.Text = "15"
            frm.Option2_1.Checked = True
            frm.btn_can.PerformClick()

            Assert.True(s.Cad.Enable)
            Dim ini = File.ReadAllText(s.IniFile)
            Assert.Contains("TextU=日本語", ini)
            Assert.Contains("SIZE=15", ini)
            Assert.Contains("Opt2=0", ini)
            Assert.Contains("Bal2U=1,8,2,3,0,65,1,0,,,", ini)
            Assert.Contains("LColor=3", ini)
        End Using
    End Sub
End Class
