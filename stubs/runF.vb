' Stand-in for the runtime's window type runF (a Windows Forms Form) and its Props.
Imports System.Drawing

Public Class runF
    Inherits Form

    ' Raised once for every window at start, after RunProj.isINITIALIZATED is back to False.
    Public Shadows Event Created(ByVal sender As Object, ByVal e As EventArgs)
    Public ReadOnly Props As New Svoistva(Me)

    Public ReadOnly Property MyObj As Object
        Get
            Return Me
        End Get
    End Property

    Public Sub RaiseCreated()
        RaiseEvent Created(Me, EventArgs.Empty)
    End Sub

    Public Class Svoistva
        Private ReadOnly f As runF
        Public MainForm As String = "Нет"
        Public ForbidClose As String = "Нет"

        Public Sub New(ByVal f As runF)
            Me.f = f
        End Sub

        Public Sub Show()
            f.Show()
        End Sub

        Public Sub Hide()
            f.Hide()
        End Sub

        Public Sub Focus()
            ' Activate brings the window to the front and makes it the active window.
            f.Activate()
        End Sub

        Public Sub Close()
            f.Close()
        End Sub

        Public Property Text As String
            Get
                Return f.Text
            End Get
            Set(ByVal value As String)
                f.Text = value
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return f.Width
            End Get
            Set(ByVal value As Integer)
                f.Width = value
            End Set
        End Property

        Public Property Enabled As String
            Get
                Return If(f.Enabled, "Да", "Нет")
            End Get
            Set(ByVal value As String)
                ' Any text other than "Да" or "True", in any letter case, gives False and disables
                ' the window.
                f.Enabled = DaOrNet(value)
            End Set
        End Property

        ' The window's icon, from a picture file path.
        Public WriteOnly Property Icon As String
            Set(ByVal value As String)
                f.Icon = New Icon(PolnyiPut(value))
            End Set
        End Property
    End Class
End Class
