' A Windows Forms form that declares many Panel controls, a text box and several labels as fields,
' and exposes two properties, OK_FLG and COLOR_NO. Both properties only store and return their
' private backing fields. Their setters do no checking and raise no events. A caller reading them
' sees whatever value was last assigned, or the type default if nothing was set.
Partial Public Class fmCOLOR_DLG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each control field is declared WithEvents, so a method of this class can attach to its
    ''' events through a Handles clause. Assigning a new control to the field moves those handlers
    ''' to that control.
    ''' </summary>
    Friend WithEvents C232 As System.Windows.Forms.Panel
    Friend WithEvents C230 As System.Windows.Forms.Panel
    Friend WithEvents C249 As System.Windows.Forms.Panel
    Friend WithEvents C247 As System.Windows.Forms.Panel
    Friend WithEvents C245 As System.Windows.Forms.Panel
    Friend WithEvents C243 As System.Windows.Forms.Panel
    Friend WithEvents C241 As System.Windows.Forms.Panel
    Friend WithEvents C248 As System.Windows.Forms.Panel
    Friend WithEvents C246 As System.Windows.Forms.Panel
    Friend WithEvents C244 As System.Windows.Forms.Panel
    Friend WithEvents C242 As System.Windows.Forms.Panel
    Friend WithEvents C240 As System.Windows.Forms.Panel
    Friend WithEvents C255 As System.Windows.Forms.Panel
    Friend WithEvents C254 As System.Windows.Forms.Panel
    Friend WithEvents C253 As System.Windows.Forms.Panel
    Friend WithEvents C252 As System.Windows.Forms.Panel
    Friend WithEvents C251 As System.Windows.Forms.Panel
    Friend WithEvents C250 As System.Windows.Forms.Panel
    Friend WithEvents N_COLOR As System.Windows.Forms.Panel
    Friend WithEvents TX1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SELECT_TX As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents C256 As System.Windows.Forms.Panel
    Friend WithEvents C257 As System.Windows.Forms.Panel
    Friend WithEvents C258 As System.Windows.Forms.Panel
    Friend WithEvents C259 As System.Windows.Forms.Panel
    Friend WithEvents C260 As System.Windows.Forms.Panel
    Friend WithEvents C261 As System.Windows.Forms.Panel
    Friend WithEvents C262 As System.Windows.Forms.Panel
    Friend WithEvents C263 As System.Windows.Forms.Panel

    ''' <summary>
    ''' These backing fields start at their type defaults, False and 0, until a setter runs.
    ''' </summary>
    Private pOK_FLG As Boolean
    Private pCOLOR_NO As Integer

    Public Property OK_FLG() As Boolean
        Get
            Return pOK_FLG
        End Get
        Set(ByVal value As Boolean)
            pOK_FLG = value
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts any Integer, including negative or out-of-range numbers, because it
    ''' stores the value unchanged.
    ''' </summary>
    Public Property COLOR_NO() As Integer
        Get
            Return pCOLOR_NO
        End Get
        Set(ByVal value As Integer)
            pCOLOR_NO = value
        End Set
    End Property
End Class
