' Stand-in for the runtime's web browser type runW (a Windows Forms WebBrowser) and its Props.
' Under Mono there is no browser engine, so this type is also the engine's stand-in: it keeps the
' page text it is given, answers it from Documenttext, shows that text, and raises Navigated itself.
Imports System.IO
Imports System.Text.RegularExpressions

Public Class runW
    Inherits WebBrowser
    Public ReadOnly Props As New Svoistva(Me)
    ' The last link the status text showed (the StatusTextChanged handlers keep it).
    Public lastLink As String = ""
    Private stranica As String = ""
    Private statusStroka As String = ""
    Private ReadOnly pokaz As New Label With {.Dock = DockStyle.Fill, .BackColor = Drawing.Color.White}

    Public Sub New()
        Controls.Add(pokaz)
    End Sub

    Public ReadOnly Property MyObj As Object
        Get
            Return Me
        End Get
    End Property

    ' Opens an address in this browser: a local page is read and shown.
    Public Shadows Sub Navigate(ByVal adres As String)
        Dim u As Uri = Nothing
        Dim put As String = If(Uri.TryCreate(adres, UriKind.Absolute, u) AndAlso u.IsFile, u.LocalPath, PolnyiPut(adres))
        If File.Exists(put) Then Pokazat(File.ReadAllText(put), New Uri(put))
    End Sub

    Public Overrides ReadOnly Property StatusText As String
        Get
            Return statusStroka
        End Get
    End Property

    ' The engine's status line: what it shows, such as the address of a link pointed at.
    Public Sub PokazatStatus(ByVal text As String)
        statusStroka = text
        OnStatusTextChanged(EventArgs.Empty)
    End Sub

    Private Sub Pokazat(ByVal text As String, ByVal adres As Uri)
        stranica = If(text, "")
        ' The page's text without its markup.
        pokaz.Text = Regex.Replace(Regex.Replace(stranica, "<(br|/p|/h\d|/tr|/li)[^>]*>", vbLf, RegexOptions.IgnoreCase), "<[^>]*>", "")
        OnNavigated(New WebBrowserNavigatedEventArgs(adres))
    End Sub

    Public Class Svoistva
        Private ReadOnly c As runW
        Public Sub New(ByVal c As runW)
            Me.c = c
        End Sub

        Public Property Documenttext As String
            Get
                Return c.stranica
            End Get
            Set(ByVal value As String)
                c.Pokazat(value, New Uri("about:blank"))
            End Set
        End Property
    End Class
End Class
