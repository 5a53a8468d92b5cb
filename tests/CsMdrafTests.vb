Imports DatumTarget

''' <summary>
''' The CAD wrapper's public calls, through the stand-ins.
''' </summary>
Public Class CsMdrafTests
    ''' <summary>
    ''' A drawing file: name and comment lines, then a Properties section whose keys GET_PROP reads
    ''' into its by-reference arguments.
    ''' </summary>
    Const Drawing As String = "Name=部品A" & vbLf & "Comment=試作" & vbLf & "[Properties]" & vbLf & "図番=D-100" & vbLf & "コード=C1" & vbLf &
        "品名=ブラケット" & vbLf & "機種名=M2" & vbLf & "数量=12" & vbLf & "材質=SS400" & vbLf & "日付=2024/05/06" & vbLf & "尺度=1:2" & vbLf & "設計者=山田" & vbLf

    <Fact>
    Public Sub LoadStartsTheCadFromExecPath()
        Using s As New Session()
            ' The test's own output folder is registered as the CAD's exec path, so Load starts
            ' the CAD from there.
            Dim folder = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar)
            MDrafWin.Program.Register(s.Folder, folder)
            Assert.True(New CsMdraf().Load())
            ' Load returns before the CAD is running. The loop waits up to 30 seconds for
            ' GetAppFile to resolve DrawEx.ini into the Style folder under that exec path.
            Dim deadline = Date.Now.AddSeconds(30)
            Do While New DatumTarget.fmMain().GetAppFile("DrawEx.ini") <> Path.Combine(folder, "Style") & "\DrawEx.ini"
                Assert.True(Date.Now < deadline, "the stand-in CAD did not run")
                Threading.Thread.Sleep(100)
            Loop

            ' Once the exec key is removed from the registry, Load returns False.
            Registry.CurrentUser.DeleteSubKeyTree(MDrafWin.Program.ExecKey)
            Assert.False(New CsMdraf().Load())
        End Using
    End Sub

    <Fact>
    Public Sub LockDisablesAndEnablesTheCad()
        Using s As New Session()
            Dim cad As New CsMdraf
            ' Lock(True) disables the CAD and Lock(False) enables it again.
            cad.Lock(True)
            Assert.False(s.Cad.Enable)
            cad.Lock(False)
            Assert.True(s.Cad.Enable)
        End Using
    End Sub

    <Fact>
    Public Sub OpenedDrawingGivesItsNameCommentAndProperties()
        Using s As New Session()
            Dim file = Path.Combine(s.Folder, "a.drw")
            IO.File.WriteAllText(file, Drawing)
            Dim cad As New CsMdraf
            Assert.True(cad.Open(file))
            Dim name = "", comment = ""
            Assert.True(cad.GET_DW_NAME(name, comment))
            Assert.Equal("部品A", name)
            Assert.Equal("試作", comment)

            Dim no = "", code = "", item = "", model = "", material = "", scale = "", designer = "", count = 0, day As Date
            Assert.True(cad.GET_PROP(file, no, code, item, model, count, material, day, scale, designer))
            Assert.Equal({"D-100", "C1", "ブラケット", "M2", "SS400", "1:2", "山田"}, {no, code, item, model, material, scale, designer})
            Assert.Equal(12, count)
            Assert.Equal(New Date(2024, 5, 6), day)

            ' An unparsable count falls back to 0 and an unparsable date to a fixed default. Keys
            ' absent from the file leave their arguments untouched, as the drawing number shows.
            IO.File.WriteAllText(file, "[Properties]" & vbLf & "数量=many" & vbLf & "日付=someday" & vbLf)
            Assert.True(cad.GET_PROP(file, no, code, item, model, count, material, day, scale, designer))
            Assert.Equal(0, count)
            Assert.Equal(New Date(2000, 1, 1), day)
            Assert.Equal("D-100", no)

            ' A file that does not exist gives False and changes no argument.
            Assert.False(cad.GET_PROP(Path.Combine(s.Folder, "none.drw"), no, code, item, model, count, material, day, scale, designer))
            Assert.Equal("D-100", no)
            Assert.Equal(0, count)
        End Using
    End Sub

    <Fact>
    Public Sub ScaleIsKeptAndSizesWhatOkDraws()
        Using s As New Session("[2BAL]" & vbCrLf & "SIZE=10" & vbCrLf, "20 0" & vbLf & "0 0" & vbLf)
            Dim cad As New CsMdraf
            ' SET_SCALE(0) is refused and the scale stays 4. OK then draws the marker radius as
            ' SIZE / 2 / scale, so 10 / 2 / 4 = 1.25.
            Assert.True(cad.SET_SCALE(4))
            Assert.Equal(4.0, cad.GET_SCALE())
            Assert.False(cad.SET_SCALE(0))
            s.Start(New DatumTarget.fmMain).btn_ok.PerformClick()

            Assert.Contains("CIRCLE (0,0) r=1.25 color=1", s.Lines())
        End Using
    End Sub

    <Fact>
    Public Sub MessagesAndRedrawReachTheCad()
        Using s As New Session("", "20 0" & vbLf & "0 0" & vbLf & "100 100" & vbLf & "90 90" & vbLf)
            s.Start(New DatumTarget.fmMain).btn_ok.PerformClick()
            ' The CAD writes its messages to the console. Console.Out is swapped for a
            ' StringWriter and restored in Finally, even when a call throws.
            Dim out As New StringWriter
            Dim console = System.Console.Out
            System.Console.SetOut(out)
            Try
                Dim cad As New CsMdraf
                cad.MdrafSetStber("a", "b", "c", "d")
                ' The expected output is the prompt, the status and the command with its argument,
                ' followed by the five entities of the first target, which lie inside the
                ' rectangle from (-10,-10) to (25,10). The second target near (90,90) is left out.
                ' COM_DEF prints the last of the nine lines and returns False.
                cad.MDrafRectReDraw(-10, -10, 25, 10)
                Assert.False(cad.COM_DEF())
            Finally
                System.Console.SetOut(console)
            End Try

            Dim lines = out.ToString().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Assert.Equal({"prompt: a", "status: b", "command: c d"}, lines.Take(3))
            Assert.Equal(s.Drawing.Take(5).Select(Function(ent) ent.ToString()), lines.Skip(3).Take(5))
            Assert.Equal(9, lines.Length)
            Assert.Equal("operation: default", lines.Last())
        End Using
    End Sub

    <Fact>
    Public Sub NoCadWindowIsFound()
        ' Without a Session no CAD window exists, so Active, Serch and Child all return False.
        Dim cad As New CsMdraf
        Assert.False(cad.Active())
        Assert.False(cad.Serch())
        Assert.False(cad.Child(1))
    End Sub
End Class
