' Stand-in for the runtime's control types (panel, label, link label, text box, button, menu strip,
' menu item, picture, progress bar, timer, value memory) and their Props. Each inherits the Windows
' Forms control or component it stands for, so the events the handlers bind are the framework's own.
Imports System.Drawing
Imports System.Diagnostics

Friend Module Obshchee
    Friend ReadOnly Podskazka As New ToolTip

    ' A picture from an Image or from a picture file path; "Никакой" is none.
    Friend Function Kartinka(ByVal value As Object) As Image
        If TypeOf value Is Image Then Return DirectCast(value, Image)
        If value Is Nothing OrElse CStr(value) = "" OrElse CStr(value) = "Никакой" Then Return Nothing
        Return Image.FromFile(PolnyiPut(CStr(value)))
    End Function

    ' A picture of a control as it is drawn now, with its shown children over it (Mono's DrawToBitmap
    ' draws the control alone).
    Friend Function Snimok(ByVal c As Control) As Bitmap
        ' Math.Max lets a control of zero width or height still give a picture, since the Bitmap
        ' constructor refuses a size of 0.
        Dim kartinka As New Bitmap(Math.Max(1, c.Width), Math.Max(1, c.Height))
        c.DrawToBitmap(kartinka, New Rectangle(Point.Empty, kartinka.Size))
        Using g As Graphics = Graphics.FromImage(kartinka)
            ' Index 0 is the front of the Windows Forms z-order, so going from the last index down
            ' draws it last, on top.
            For i As Integer = c.Controls.Count - 1 To 0 Step -1
                If Not c.Controls(i).Visible Then Continue For
                Using d As Bitmap = Snimok(c.Controls(i))
                    ' The child's picture comes from this same function, so grandchildren are
                    ' included, placed at the child's position within this control.
                    g.DrawImage(d, c.Controls(i).Left, c.Controls(i).Top)
                End Using
            Next
        End Using
        Return kartinka
    End Function

    Friend Function Tsvet(ByVal imya As String) As Color
        Select Case LCase(imya)
            Case "синий" : Return Color.Blue
            Case "черный", "чёрный" : Return Color.Black
        End Select
        Return Color.FromName(imya)
    End Function
End Module

Public Class runP
    Inherits Panel
    Public ReadOnly Props As New Svoistva(Me)
    ' The panel's own setting, also while its window is hidden.
    Private svoya As Boolean = True

    Public ReadOnly Property MyObj As Object
        Get
            Return Me
        End Get
    End Property

    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
        svoya = value
        MyBase.SetVisibleCore(value)
    End Sub

    Public Class Svoistva
        Private ReadOnly c As runP
        Public Sub New(ByVal c As runP)
            Me.c = c
        End Sub

        Public Property Visible As String
            Get
                Return If(c.svoya, "Да", "Нет")
            End Get
            Set(ByVal value As String)
                c.Visible = DaOrNet(value)
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return c.Width
            End Get
            Set(ByVal value As Integer)
                c.Width = value
            End Set
        End Property
    End Class
End Class

Public Class runLb
    Inherits Label
    Public ReadOnly Props As New Svoistva(Me)

    Public ReadOnly Property MyObj As Object
        Get
            Return Me
        End Get
    End Property

    Public Class Svoistva
        Private ReadOnly c As runLb
        Public Sub New(ByVal c As runLb)
            Me.c = c
        End Sub

        Public Property Text As String
            Get
                Return c.Text
            End Get
            Set(ByVal value As String)
                c.Text = value
            End Set
        End Property

        ' A colour named in Russian: "синий", "черный".
        Public Property Forecolor As String
            Get
                ' Reads back the framework's colour name, so after setting "синий" this gives
                ' "Blue", not the Russian word.
                Return c.ForeColor.Name
            End Get
            Set(ByVal value As String)
                c.ForeColor = Tsvet(value)
            End Set
        End Property
    End Class
End Class

Public Class runLLb
    Inherits LinkLabel
    Public ReadOnly Props As New Svoistva(Me)

    Public ReadOnly Property MyObj As Object
        Get
            Return Me
        End Get
    End Property

    Public Class Svoistva
        Private ReadOnly c As runLLb
        Public InternetLink As String = "Нет"
        Public Sub New(ByVal c As runLLb)
            Me.c = c
        End Sub

        ' Opens the link's address, its text, in the desktop's browser; where the system has no
        ' shell to hand it to, through xdg-open.
        Public Sub GoInternetLink(ByVal e As Object)
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                ' The address is quoted so that one with spaces stays a single argument to
                ' xdg-open.
                Process.Start("xdg-open", """" & c.Text & """")
            Else
                Process.Start(c.Text)
            End If
        End Sub
    End Class
End Class

Public Class runT
    Inherits TextBox
    Public ReadOnly Props As New Svoistva(Me)
    ' The characters this box refuses (TextBoxAllow).
    Public RefusedChars As String = ""

    Public ReadOnly Property MyObj As Object
        Get
            Return Me
        End Get
    End Property

    Public Class Svoistva
        Private ReadOnly c As runT
        Public Sub New(ByVal c As runT)
            Me.c = c
        End Sub

        Public Property Text As String
            Get
                Return c.Text
            End Get
            Set(ByVal value As String)
                c.Text = value
            End Set
        End Property
    End Class
End Class

Public Class runB
    Inherits Button
    Public ReadOnly Props As New Svoistva(Me)

    Public ReadOnly Property MyObj As Object
        Get
            Return Me
        End Get
    End Property

    Public Class Svoistva
        Private ReadOnly c As runB
        Public Sub New(ByVal c As runB)
            Me.c = c
        End Sub

        Public Property Text As String
            Get
                Return c.Text
            End Get
            Set(ByVal value As String)
                c.Text = value
            End Set
        End Property

        Public Property ToolTip As String
            Get
                Return Podskazka.GetToolTip(c)
            End Get
            Set(ByVal value As String)
                Podskazka.SetToolTip(c, value)
            End Set
        End Property
    End Class
End Class

Public Class runMM
    Inherits MenuStrip
    Public ReadOnly Props As New Svoistva(Me)

    Public ReadOnly Property MyObj As Object
        Get
            Return Me
        End Get
    End Property

    Public Class Svoistva
        Private ReadOnly c As runMM
        Public Sub New(ByVal c As runMM)
            Me.c = c
        End Sub

        Public Property X As Integer
            Get
                Return c.Left
            End Get
            Set(ByVal value As Integer)
                c.Left = value
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return c.Width
            End Get
            Set(ByVal value As Integer)
                c.Width = value
            End Set
        End Property

        Public Sub Focus()
            c.Focus()
        End Sub
    End Class
End Class

Public Class runMMs
    Inherits ToolStripMenuItem
    Public ReadOnly Props As New Svoistva(Me)
    Private kartinkaPut As String = "Никакой"

    Public ReadOnly Property MyObj As Object
        Get
            Return Me
        End Get
    End Property

    Public Class Svoistva
        Private ReadOnly c As runMMs
        Public Sub New(ByVal c As runMMs)
            Me.c = c
        End Sub

        Public Property Text As String
            Get
                Return c.Text
            End Get
            Set(ByVal value As String)
                c.Text = value
            End Set
        End Property

        ' A picture file path, or "Никакой" for none.
        Public Property Image As String
            Get
                Return c.kartinkaPut
            End Get
            Set(ByVal value As String)
                c.Image = Kartinka(value)
                ' The path is kept as given because the control holds only the loaded Image;
                ' "Никакой" gives no picture and reads back as "Никакой".
                c.kartinkaPut = value
            End Set
        End Property
    End Class
End Class

Public Class runPb
    Inherits PictureBox
    Public ReadOnly Props As New Svoistva(Me)
    ''' <summary>
    ''' Set by SetVisibleCore so Props.Visible reports the picture's own setting, while
    ''' Control.Visible reads False whenever a parent is hidden.
    ''' </summary>
    Private svoya As Boolean = True

    Public ReadOnly Property MyObj As Object
        Get
            Return Me
        End Get
    End Property

    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
        svoya = value
        MyBase.SetVisibleCore(value)
    End Sub

    Public Class Svoistva
        Private ReadOnly c As runPb
        Public Sub New(ByVal c As runPb)
            Me.c = c
        End Sub

        ' An Image, or a picture file path.
        Public Property Image As Object
            Get
                Return c.Image
            End Get
            Set(ByVal value As Object)
                c.Image = Kartinka(value)
            End Set
        End Property

        Public Property Visible As String
            Get
                Return If(c.svoya, "Да", "Нет")
            End Get
            Set(ByVal value As String)
                c.Visible = DaOrNet(value)
            End Set
        End Property

        Public Property ToolTip As String
            Get
                Return Podskazka.GetToolTip(c)
            End Get
            Set(ByVal value As String)
                Podskazka.SetToolTip(c, value)
            End Set
        End Property
    End Class
End Class

Public Class runPrB
    Inherits ProgressBar
    Public ReadOnly Props As New Svoistva(Me)

    Public ReadOnly Property MyObj As Object
        Get
            Return Me
        End Get
    End Property

    Public Class Svoistva
        Private ReadOnly c As runPrB
        Public Sub New(ByVal c As runPrB)
            Me.c = c
        End Sub

        Public Property Value As Integer
            Get
                Return c.Value
            End Get
            Set(ByVal value As Integer)
                c.Value = value
            End Set
        End Property
    End Class
End Class

Public Class runTm
    Inherits System.Windows.Forms.Timer
    Public ReadOnly Props As New Svoistva(Me)

    Public ReadOnly Property MyObj As Object
        Get
            Return Me
        End Get
    End Property

    Public Class Svoistva
        Private ReadOnly c As runTm
        ' The ticks counted since start.
        Public IntervalCount As Integer
        Public Sub New(ByVal c As runTm)
            Me.c = c
        End Sub

        Public Sub Start()
            c.Start()
        End Sub

        Public Sub [Stop]()
            c.Stop()
        End Sub
    End Class
End Class

' A value memory: no control, only a value and its change event.
Public Class runM
    Public Event ChangedValue(ByVal sender As Object, ByVal e As EventArgs)
    Public ReadOnly Props As New Svoistva(Me)

    Public ReadOnly Property MyObj As Object
        Get
            Return Me
        End Get
    End Property

    Public Class Svoistva
        Private ReadOnly c As runM
        Private znachenie As String = ""
        Public Sub New(ByVal c As runM)
            Me.c = c
        End Sub

        Public Property Value As String
            Get
                Return znachenie
            End Get
            Set(ByVal value As String)
                znachenie = value
                ' ChangedValue is raised on every set, also when the new value equals the old one.
                c.Izmenilos()
            End Set
        End Property
    End Class

    Private Sub Izmenilos()
        RaiseEvent ChangedValue(Me, EventArgs.Empty)
    End Sub
End Class
