<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A fresh settings folder registered as StylePath, a new empty drawing in the stand-in CAD, and a
''' timer that answers the modal windows that a dialog opens: each message box is recorded and
''' closed, and each other dialog is handed to the action queued for it; what fails there fails
''' the test when the session ends.
''' </summary>
Public Class Session
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "mdraf-test-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Titles As New List(Of String)
    Public ReadOnly Cad As New MDrafWin.Application
    Private ReadOnly m_Dialogs As New Queue(Of Action(Of Form))
    Private m_Failure As Exception
    ' Two timers: a timer does not tick again while its own handler runs, and a dialog's action
    ' may open message boxes.
    Private WithEvents m_MessageTimer As New Timer With {.Interval = 50, .Enabled = True}
    Private WithEvents m_DialogTimer As New Timer With {.Interval = 50, .Enabled = True}

    Public Sub New(Optional ByVal ini As String = "", Optional ByVal picks As String = "")
        MDrafWin.Program.Register(Folder, Folder)
        File.WriteAllText(IniFile, ini)
        File.WriteAllText(Path.Combine(Folder, "picks.txt"), picks)
        Environment.SetEnvironmentVariable("MDRAF_PICKS", Path.Combine(Folder, "picks.txt"))
        File.WriteAllText(Path.Combine(Folder, "empty.drw"), "")
        Cad.OpenFile(Path.Combine(Folder, "empty.drw"))
        Cad.Enable = True
    End Sub

    Public ReadOnly Property IniFile As String
        Get
            Return Path.Combine(Folder, "DrawEx.ini")
        End Get
    End Property

    ''' <summary>
    ''' Starts a dialog as its program does, and shows it.
    ''' </summary>
    Public Function Start(Of T As Form)(ByVal frm As T) As T
        DatumTarget.MdMain.StartDialog(frm)
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>
    ''' Raises a control's event as the window system does, through its On method: OnClick,
    ''' OnMouseMove, OnMouseClick.
    ''' </summary>
    Public Shared Sub Raise(ByVal ctl As Control, ByVal onMethod As String, ByVal args As EventArgs)
        ctl.GetType().GetMethod(onMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ctl, {args})
    End Sub

    ''' <summary>
    ''' The colour that an owner-drawn list paints in the middle of its item's swatch.
    ''' </summary>
    Public Shared Function ItemColor(ByVal list As ComboBox, ByVal index As Integer) As System.Drawing.Color
        Using bmp As New System.Drawing.Bitmap(100, 16), g = System.Drawing.Graphics.FromImage(bmp)
            Raise(list, "OnDrawItem", New DrawItemEventArgs(g, list.Font, New System.Drawing.Rectangle(0, 0, 100, 16), index, DrawItemState.None))
            Return System.Drawing.Color.FromArgb(bmp.GetPixel(50, 6).ToArgb())
        End Using
    End Function

    Public Sub OnDialog(ByVal action As Action(Of Form))
        m_Dialogs.Enqueue(action)
    End Sub

    Public ReadOnly Property Drawing As List(Of MDrafWin.Entity)
        Get
            Return Cad.ActiveDocument.DB.Entities
        End Get
    End Property

    ''' <summary>
    ''' The drawing as the stand-in prints it, without the entity numbers.
    ''' </summary>
    Public Function Lines() As String()
        Return Drawing.Select(Function(ent) ent.ToString().Substring(ent.ToString().IndexOf(" "c) + 1)).ToArray()
    End Function

    ''' <summary>
    ''' Types text into a box and moves the focus on, as a user does.
    ''' </summary>
    Public Sub Enter(ByVal box As Control, ByVal text As String)
        box.FindForm().ActiveControl = box
        box.Text = text
        box.FindForm().SelectNextControl(box, True, True, True, True)
        Application.DoEvents()
    End Sub

    Private Sub m_MessageTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles m_MessageTimer.Tick
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If frm.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(frm.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm)))
                Titles.Add(frm.Text)
                frm.Close()
            End If
        Next
    End Sub

    Private Sub m_DialogTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles m_DialogTimer.Tick
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If frm.Modal AndAlso frm.Visible AndAlso frm.GetType().Name <> "MessageBoxForm" AndAlso m_Dialogs.Count > 0 Then
                Try
                    m_Dialogs.Dequeue()(frm)
                Catch ex As Exception
                    m_Failure = ex
                    frm.Close()
                End Try
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_MessageTimer.Dispose()
        m_DialogTimer.Dispose()
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            frm.Dispose()
        Next
        Directory.Delete(Folder, True)
        If m_Failure IsNot Nothing Then Throw m_Failure
    End Sub
End Class
