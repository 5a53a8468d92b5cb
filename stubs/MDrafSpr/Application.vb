' Stand-in of the CAD application that the two dialogs drive: a plain host, not the real program.
' Run by itself (mono MDrafSpr.exe) it registers what an installed CAD leaves for its add-ins and
' exits. Loaded by a dialog through GetObject("", "MDrafWin.Application"), it is the automation
' class with only the members that the project calls. All instances share one running
' application: one active document with one DB. Point picks come from the file named by the
' environment variable MDRAF_PICKS, and ReDrawAll prints the drawing, one entity a line.

Public Module Program
    Const StyleKey As String = "Software\Sybelix\Spirit\2014\General"
    Public Const ExecKey As String = "Software\Mutoh\Spirit\2011\General"

    Sub Main()
        ' Started as ExecPath & "\MDrafSpr.exe", the program's path may hold a backslash.
        Dim folder As String = Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly().Location.Replace("\"c, Path.DirectorySeparatorChar))
        Register(Path.Combine(folder, "Style"), folder)
    End Sub

    ''' <summary>
    ''' Makes the style folder and registers it as StylePath, and folder as ExecPath.
    ''' </summary>
    Public Sub Register(ByVal style As String, ByVal folder As String)
        Directory.CreateDirectory(style)
        Using key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(StyleKey)
            key.SetValue("StylePath", style)
        End Using
        Using key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(ExecKey)
            key.SetValue("ExecPath", folder)
        End Using
        Console.WriteLine("StylePath=" & style)
        Console.WriteLine("ExecPath=" & folder)
    End Sub
End Module

<Runtime.InteropServices.ProgId("MDrafWin.Application")>
Public Class Application
    Private Shared s_Doc As New Document
    Private Shared s_Enable As Boolean = True
    Private Shared s_Visible As Boolean

    Public ReadOnly Property ActiveDocument As Document
        Get
            Return s_Doc
        End Get
    End Property

    Public Property Enable As Boolean
        Get
            Return s_Enable
        End Get
        Set(value As Boolean)
            s_Enable = value
        End Set
    End Property

    Public Property Visible As Boolean
        Get
            Return s_Visible
        End Get
        Set(value As Boolean)
            s_Visible = value
        End Set
    End Property

    ''' <summary>
    ''' A command can run while the application accepts input.
    ''' </summary>
    Public ReadOnly Property cmdEnable As Boolean
        Get
            Return s_Enable
        End Get
    End Property

    Public Sub SetPrompt(ByVal msg As String)
        Console.WriteLine("prompt: " & msg)
    End Sub

    Public Sub SetStatLine(ByVal msg As String)
        Console.WriteLine("status: " & msg)
    End Sub

    Public Sub SetCmdName(ByVal name As String, ByVal msg As String)
        Console.WriteLine("command: " & name & " " & msg)
    End Sub

    ''' <summary>
    ''' The angle at p1, in degrees from 0 to 360 anticlockwise, from the ray to p2 to the ray to p3.
    ''' </summary>
    Public Function CalAngle3P(ByVal p1 As Double(), ByVal p2 As Double(), ByVal p3 As Double()) As Double
        Dim deg As Double = (Math.Atan2(p3(1) - p1(1), p3(0) - p1(0)) - Math.Atan2(p2(1) - p1(1), p2(0) - p1(0))) * 180 / Math.PI
        If deg < 0 Then deg += 360
        Return deg
    End Function

    ''' <summary>
    ''' Writes the crossing of the line s1-e1 with the line s2-e2 into result; 0 when they are
    ''' parallel.
    ''' </summary>
    Public Function CalCsPoint2L(ByVal s1 As Double(), ByVal e1 As Double(), ByVal s2 As Double(), ByVal e2 As Double(), ByVal result As Double()) As Integer
        Dim d1x = e1(0) - s1(0), d1y = e1(1) - s1(1), d2x = e2(0) - s2(0), d2y = e2(1) - s2(1)
        Dim den = d1x * d2y - d1y * d2x
        If Math.Abs(den) < 0.000000000001 Then Return 0
        Dim t = ((s2(0) - s1(0)) * d2y - (s2(1) - s1(1)) * d2x) / den
        result(0) = s1(0) + t * d1x
        result(1) = s1(1) + t * d1y
        Return 1
    End Function

    ''' <summary>
    ''' Opens a drawing file of this stand-in's text format as the active document: "Name=" and
    ''' "Comment=" lines, then a "[Properties]" line followed by the properties as name=value lines.
    ''' </summary>
    Public Function OpenFile(ByVal fileName As String) As Boolean
        If Not File.Exists(fileName) Then Return False
        Dim doc As New Document
        ReadDrawing(fileName, doc.DB.DrawingFacts)
        s_Doc = doc
        Return True
    End Function

    Public Function NewPropArray() As PropArray
        Return New PropArray
    End Function

    ''' <summary>
    ''' Lists the properties of a drawing file without opening it; ret is 1 on success, else 0.
    ''' </summary>
    Public Function GetFilePropArray(ByVal fileName As String, ByRef ret As Short) As PropArray
        Dim list As New PropArray
        If Not File.Exists(fileName) Then
            ret = 0
            Return list
        End If
        list.Items.AddRange(ReadDrawing(fileName, New Dictionary(Of String, String)))
        ret = 1
        Return list
    End Function

    Private Shared Function ReadDrawing(ByVal fileName As String, ByVal facts As Dictionary(Of String, String)) As List(Of KeyValuePair(Of String, String))
        Dim props As New List(Of KeyValuePair(Of String, String))
        Dim inProps As Boolean = False
        For Each line In File.ReadAllLines(fileName)
            If line.Trim() = "[Properties]" Then
                inProps = True
                Continue For
            End If
            Dim eq = line.IndexOf("="c)
            If eq < 0 Then Continue For
            If inProps Then
                props.Add(New KeyValuePair(Of String, String)(line.Substring(0, eq), line.Substring(eq + 1)))
            Else
                facts(line.Substring(0, eq)) = line.Substring(eq + 1)
            End If
        Next
        Return props
    End Function
End Class

Public Class PropArray
    Friend ReadOnly Items As New List(Of KeyValuePair(Of String, String))

    Public Function GetCount() As Integer
        Return Items.Count
    End Function

    Public Function GetItem(ByVal index As Integer, ByRef name As String, ByRef value As String) As Short
        If index < 0 OrElse index >= Items.Count Then Return 0
        name = Items(index).Key
        value = Items(index).Value
        Return 1
    End Function
End Class

Public Class Document
    Public ReadOnly Property DB As New DataBase
    Private Shared s_PickFile As String
    Private Shared s_Picks As StreamReader

    ''' <summary>
    ''' The next line of the MDRAF_PICKS file: "x y" is a pick (1); a single whole number is
    ''' returned as it is (0 cancelled, 2 ended); the end of the file, or no file, ends (2).
    ''' </summary>
    Private Shared Function NextPick(ByRef x As Double, ByRef y As Double) As Integer
        Dim name = Environment.GetEnvironmentVariable("MDRAF_PICKS")
        If name <> s_PickFile Then
            If s_Picks IsNot Nothing Then s_Picks.Dispose()
            s_Picks = Nothing
            s_PickFile = name
            If Not String.IsNullOrEmpty(name) AndAlso File.Exists(name) Then s_Picks = New StreamReader(name)
        End If
        If s_Picks Is Nothing Then Return 2
        Dim line = s_Picks.ReadLine()
        If line Is Nothing Then Return 2
        Dim parts = line.Split(New Char() {" "c, ChrW(9)}, StringSplitOptions.RemoveEmptyEntries)
        If parts.Length = 1 Then Return CInt(parts(0))
        x = Double.Parse(parts(0), CultureInfo.InvariantCulture)
        y = Double.Parse(parts(1), CultureInfo.InvariantCulture)
        Return 1
    End Function

    Public Function OpGetPoint(ByRef x As Double, ByRef y As Double) As Integer
        Return NextPick(x, y)
    End Function

    Public Function OpGetRubber(ByVal x0 As Double, ByVal y0 As Double, ByRef x As Double, ByRef y As Double) As Integer
        Return NextPick(x, y)
    End Function

    Public Sub OpToDefault()
        Console.WriteLine("operation: default")
    End Sub

    Public Sub ReDrawAll()
        For Each ent In DB.Entities
            Console.WriteLine(ent.ToString())
        Next
    End Sub

    ''' <summary>
    ''' Prints the entities that lie wholly inside the rectangle.
    ''' </summary>
    Public Sub RedrawRect(ByVal minPt As Double(), ByVal maxPt As Double())
        For Each ent In DB.Entities
            Dim inside As Boolean = True
            For i = 0 To ent.Points.Count - 2 Step 2
                inside = inside AndAlso ent.Points(i) - ent.Radius >= minPt(0) AndAlso ent.Points(i) + ent.Radius <= maxPt(0) AndAlso
                    ent.Points(i + 1) - ent.Radius >= minPt(1) AndAlso ent.Points(i + 1) + ent.Radius <= maxPt(1)
            Next
            If inside Then Console.WriteLine(ent.ToString())
        Next
    End Sub

    Public Function SetEnvPscale(ByVal scale As Double) As Integer
        If scale <= 0 Then Return -1
        DB.Scale = scale
        Return 0
    End Function

    ''' <summary>
    ''' Writes the selected entities to the file, their points relative to basePt.
    ''' </summary>
    Public Function SaveSymb(ByVal fileName As String, ByVal basePt As Double(), ByVal flag As Boolean) As Integer
        Using w As New StreamWriter(fileName)
            For Each ent In DB.Entities
                If DB.Selection.Contains(ent.Number) Then w.WriteLine(ent.Placed(1, 0, -basePt(0), -basePt(1)).Save())
            Next
        End Using
        Return 1
    End Function
End Class

Public Class DataBase
    Public ReadOnly Property Entities As New List(Of Entity)
    Friend ReadOnly Selection As New List(Of Integer)
    Friend ReadOnly DrawingFacts As New Dictionary(Of String, String)
    Friend Scale As Double = 1
    Private Shared s_Next As Integer = 1
    Private m_Def As New Defaults
    Private ReadOnly m_Stack As New Stack(Of Defaults)

    ''' <summary>
    ''' The drawing defaults that PushDefStat and PopDefStat save and restore.
    ''' </summary>
    Private Class Defaults
        Public Layer, Color, LineStyle, Pen, PterColor, PterPen, PTxtColor, PTxtPen As Integer
        Public ColorEx, PterColorEx, Just, UndoMode As Integer
        Public Constr As Boolean
        Public STRota As Double
        Public TC As Double() = {3.5, 3.5, 1, 0, 0}
        Public PC As Double() = {3.5, 3.5, 1, 0, 0}
        Public TFont As String = "Sans"
        Public PFont As String = "Sans"

        Public Function Copy() As Defaults
            Dim d = DirectCast(MemberwiseClone(), Defaults)
            d.TC = CType(TC.Clone(), Double())
            d.PC = CType(PC.Clone(), Double())
            Return d
        End Function
    End Class

    Public Sub New()
        m_Def.Color = 1 : m_Def.ColorEx = 1 : m_Def.PterColor = 1 : m_Def.PterColorEx = 1 : m_Def.PTxtColor = 1
        m_Def.Pen = 1 : m_Def.PterPen = 1 : m_Def.PTxtPen = 1 : m_Def.LineStyle = 1 : m_Def.Just = 1
    End Sub

    Public Function PushDefStat() As Integer
        m_Stack.Push(m_Def.Copy())
        Return 1
    End Function

    Public Function PopDefStat() As Integer
        If m_Stack.Count = 0 Then Return 0
        m_Def = m_Stack.Pop()
        Return 1
    End Function

    Public Property DefLayer As Integer
        Get
            Return m_Def.Layer
        End Get
        Set(value As Integer)
            m_Def.Layer = value
        End Set
    End Property

    Public Property DefColor As Integer
        Get
            Return m_Def.Color
        End Get
        Set(value As Integer)
            m_Def.Color = value
        End Set
    End Property

    Public Property DefLineStyle As Integer
        Get
            Return m_Def.LineStyle
        End Get
        Set(value As Integer)
            m_Def.LineStyle = value
        End Set
    End Property

    Public Property DefPen As Integer
        Get
            Return m_Def.Pen
        End Get
        Set(value As Integer)
            m_Def.Pen = value
        End Set
    End Property

    Public Property DefConst As Boolean
        Get
            Return m_Def.Constr
        End Get
        Set(value As Boolean)
            m_Def.Constr = value
        End Set
    End Property

    Public Property DefPterColor As Integer
        Get
            Return m_Def.PterColor
        End Get
        Set(value As Integer)
            m_Def.PterColor = value
        End Set
    End Property

    Public Property DefPterPen As Integer
        Get
            Return m_Def.PterPen
        End Get
        Set(value As Integer)
            m_Def.PterPen = value
        End Set
    End Property

    Public Property DefPTxtColor As Integer
        Get
            Return m_Def.PTxtColor
        End Get
        Set(value As Integer)
            m_Def.PTxtColor = value
        End Set
    End Property

    Public Property DefPTxtPen As Integer
        Get
            Return m_Def.PTxtPen
        End Get
        Set(value As Integer)
            m_Def.PTxtPen = value
        End Set
    End Property

    Public Property DefColorEx As Integer
        Get
            Return m_Def.ColorEx
        End Get
        Set(value As Integer)
            m_Def.ColorEx = value
        End Set
    End Property

    Public Property DefPterColorEx As Integer
        Get
            Return m_Def.PterColorEx
        End Get
        Set(value As Integer)
            m_Def.PterColorEx = value
        End Set
    End Property

    Public Function GetEnvPscale() As Double
        Return Scale
    End Function

    Public Function SetDefSTRota(ByVal angle As Double) As Integer
        m_Def.STRota = angle
        Return 1
    End Function

    Public Function SetDefJust(ByVal just As Integer) As Integer
        m_Def.Just = just
        Return 1
    End Function

    Public Sub SetUndoMode(ByVal mode As Integer)
        m_Def.UndoMode = mode
    End Sub

    Public Sub GetDefPCspec(ByRef h As Double, ByRef w As Double, ByRef vi As Double, ByRef hi As Double, ByRef sl As Double)
        h = m_Def.PC(0) : w = m_Def.PC(1) : vi = m_Def.PC(2) : hi = m_Def.PC(3) : sl = m_Def.PC(4)
    End Sub

    Public Function GetDefPFont() As String
        Return m_Def.PFont
    End Function

    Public Function SetDefTCspec(ByVal h As Double, ByVal w As Double, ByVal vi As Double, ByVal hi As Double, ByVal sl As Double) As Integer
        m_Def.TC = New Double() {h, w, vi, hi, sl}
        Return 1
    End Function

    Public Function SetDefTfont(ByVal font As String) As Integer
        m_Def.TFont = font
        Return 1
    End Function

    Public Function NewIndexArray() As List(Of Integer)
        Return New List(Of Integer)
    End Function

    Private Function Add(ByVal kind As String, ByVal colorEx As Integer, ByVal pts As IEnumerable(Of Double)) As Integer
        Dim ent As New Entity With {.Number = s_Next, .Kind = kind, .ColorEx = colorEx, .Pen = m_Def.Pen, .Ltype = m_Def.LineStyle}
        ent.Points.AddRange(pts)
        s_Next += 1
        Entities.Add(ent)
        Return ent.Number
    End Function

    ''' <summary>
    ''' A leader of count points from pts, in the pointer colour.
    ''' </summary>
    Public Function putLlin(ByVal pts As Double(), ByVal count As Integer) As Integer
        Return Add("LLIN", m_Def.PterColorEx, pts.Take(count * 2))
    End Function

    Public Function putLine(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double) As Integer
        Return Add("LINE", m_Def.ColorEx, {x1, y1, x2, y2})
    End Function

    Public Function putcircle(ByVal x As Double, ByVal y As Double, ByVal r As Double) As Integer
        Dim n = Add("CIRCLE", m_Def.ColorEx, {x, y})
        GetEntObjAt(n).Radius = r
        Return n
    End Function

    Public Function putText(ByVal pos As Double(), ByVal text As String) As Integer
        Dim n = Add("TEXT", m_Def.ColorEx, {pos(0), pos(1)})
        GetEntObjAt(n).Text = text
        Return n
    End Function

    Public Function GetEntObjAt(ByVal number As Integer) As Entity
        Return Entities.Find(Function(ent) ent.Number = number)
    End Function

    Public Sub SelOnEnt(ByVal number As Integer)
        If Not Selection.Contains(number) Then Selection.Add(number)
    End Sub

    Public Sub SelOffAll()
        Selection.Clear()
    End Sub

    ''' <summary>
    ''' Deletes the selected entities.
    ''' </summary>
    Public Sub CmdSDel()
        Entities.RemoveAll(Function(ent) Selection.Contains(ent.Number))
        Selection.Clear()
    End Sub

    ''' <summary>
    ''' Inserts the symbol saved in the file as one entity at pos, scaled and turned by angle.
    ''' </summary>
    Public Function putSymb(ByVal fileName As String, ByVal pos As Double(), ByVal scale As Double, ByVal angle As Double, ByVal mode As Integer, ByVal flag As Boolean) As Integer
        Dim n = Add("SYMB", m_Def.ColorEx, {pos(0), pos(1)})
        Dim symb = GetEntObjAt(n)
        For Each line In File.ReadAllLines(fileName)
            symb.Parts.Add(Entity.Load(line).Placed(scale, angle, pos(0), pos(1)))
        Next
        Return n
    End Function

    Public Function GetDrawingName() As String
        Return If(DrawingFacts.ContainsKey("Name"), DrawingFacts("Name"), "")
    End Function

    Public Function GetCommentStr() As String
        Return If(DrawingFacts.ContainsKey("Comment"), DrawingFacts("Comment"), "")
    End Function
End Class

Public Class Entity
    Public Number As Integer
    Public Kind As String
    Public ReadOnly Points As New List(Of Double)
    Public Text As String = ""
    Public Radius As Double
    Public ReadOnly Parts As New List(Of Entity)
    Public Property ColorEx As Integer
    Public Property Pen As Integer
    Public Property Ltype As Integer

    ''' <summary>
    ''' Fills pts with the entity's points: x1, y1, x2, y2 for a line.
    ''' </summary>
    Public Function GetPoints(ByVal pts As Double()) As Integer
        For i = 0 To Math.Min(Points.Count, pts.Length) - 1
            pts(i) = Points(i)
        Next
        Return 1
    End Function

    ''' <summary>
    ''' A copy scaled and turned about the origin, then moved by (dx, dy).
    ''' </summary>
    Friend Function Placed(ByVal scale As Double, ByVal angle As Double, ByVal dx As Double, ByVal dy As Double) As Entity
        Dim c = Math.Cos(angle * Math.PI / 180) * scale, s = Math.Sin(angle * Math.PI / 180) * scale
        Dim ent As New Entity With {.Kind = Kind, .Text = Text, .Radius = Radius * scale, .ColorEx = ColorEx, .Pen = Pen, .Ltype = Ltype}
        For i = 0 To Points.Count - 2 Step 2
            ent.Points.Add(c * Points(i) - s * Points(i + 1) + dx)
            ent.Points.Add(s * Points(i) + c * Points(i + 1) + dy)
        Next
        Return ent
    End Function

    Friend Function Save() As String
        Return String.Join(vbTab, {Kind, String.Join(" ", Points.Select(Function(v) v.ToString("R", CultureInfo.InvariantCulture))), Radius.ToString("R", CultureInfo.InvariantCulture), ColorEx.ToString(), Pen.ToString(), Ltype.ToString(), Text})
    End Function

    Friend Shared Function Load(ByVal line As String) As Entity
        Dim f = line.Split(ChrW(9))
        Dim ent As New Entity With {.Kind = f(0), .Radius = Double.Parse(f(2), CultureInfo.InvariantCulture), .ColorEx = CInt(f(3)), .Pen = CInt(f(4)), .Ltype = CInt(f(5)), .Text = f(6)}
        If f(1) <> "" Then ent.Points.AddRange(f(1).Split(" "c).Select(Function(v) Double.Parse(v, CultureInfo.InvariantCulture)))
        Return ent
    End Function

    ''' <summary>
    ''' One line: number, kind, points, radius or text, colour; a symbol's parts follow, indented.
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim pts As New List(Of String)
        For i = 0 To Points.Count - 2 Step 2
            pts.Add("(" & Fmt(Points(i)) & "," & Fmt(Points(i + 1)) & ")")
        Next
        Dim line = Number & " " & Kind & " " & String.Join(" ", pts)
        If Kind = "CIRCLE" Then line &= " r=" & Fmt(Radius)
        If Kind = "TEXT" Then line &= " """ & Text & """"
        line &= " color=" & ColorEx
        For Each part In Parts
            line &= vbLf & "    " & part.ToString()
        Next
        Return line
    End Function

    Private Shared Function Fmt(ByVal v As Double) As String
        Return Math.Round(v, 6).ToString(CultureInfo.InvariantCulture)
    End Function
End Class
