' Stand-in for the runtime's dialog types: runOD (open-file dialog), runPD (folder dialog) and
' runPrD (print document with its preview and page-settings dialogs), and their Props.
Imports System.Drawing
Imports System.Drawing.Printing

Public Class runOD
    Public ReadOnly Dialog As New OpenFileDialog
    Public ReadOnly Props As New Svoistva(Me)

    Public ReadOnly Property MyObj As Object
        Get
            Return Me
        End Get
    End Property

    Public Class Svoistva
        Private ReadOnly c As runOD
        Public Wascancel As Boolean
        Public Sub New(ByVal c As runOD)
            Me.c = c
        End Sub

        Public Property Initialdirectory As String
            Get
                Return c.Dialog.InitialDirectory
            End Get
            Set(ByVal value As String)
                c.Dialog.InitialDirectory = If(value = "", "", PolnyiPut(value))
            End Set
        End Property

        Public Sub Showdialog()
            ' Any result other than OK, including a window closed without choosing, sets Wascancel
            ' to True.
            Wascancel = c.Dialog.ShowDialog() <> DialogResult.OK
        End Sub

        Public ReadOnly Property Filename As String
            Get
                Return c.Dialog.FileName
            End Get
        End Property
    End Class
End Class

Public Class runPD
    Public ReadOnly Dialog As New FolderBrowserDialog
    Public ReadOnly Props As New Svoistva(Me)

    Public ReadOnly Property MyObj As Object
        Get
            Return Me
        End Get
    End Property

    Public Class Svoistva
        Private ReadOnly c As runPD
        Public Wascancel As Boolean
        Public Sub New(ByVal c As runPD)
            Me.c = c
        End Sub

        Public Sub Showdialog()
            Wascancel = c.Dialog.ShowDialog() <> DialogResult.OK
        End Sub

        Public ReadOnly Property Selectedpath As String
            Get
                Return c.Dialog.SelectedPath
            End Get
        End Property
    End Class
End Class

Public Class runPrD
    Inherits PrintDocument
    Public ReadOnly Props As New Svoistva(Me)
    ' The control whose picture is printed.
    Public Pechataemoe As Control

    Public ReadOnly Property MyObj As Object
        Get
            Return Me
        End Get
    End Property

    Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
        MyBase.OnPrintPage(e)
        Using kartinka As Bitmap = Snimok(Pechataemoe)
            ' The picture is shrunk to fit the margins but never enlarged: a 1600×1000 picture in
            ' 800×900 margins gives m = Min(1, Min(0.5, 0.9)) = 0.5 and prints at 800×500.
            Dim m As Double = Math.Min(1, Math.Min(e.MarginBounds.Width / kartinka.Width, e.MarginBounds.Height / kartinka.Height))
            e.Graphics.DrawImage(kartinka, e.MarginBounds.X, e.MarginBounds.Y, CInt(kartinka.Width * m), CInt(kartinka.Height * m))
        End Using
    End Sub

    Public Class Svoistva
        Private ReadOnly c As runPrD
        Public Sub New(ByVal c As runPrD)
            Me.c = c
        End Sub

        Public Sub ShowPrevDialog()
            ' Mono's preview leaves its own controller on the document; the printer's is put back.
            Dim kontroller As PrintController = c.PrintController
            Using d As New PrintPreviewDialog With {.Document = c}
                d.ShowDialog()
            End Using
            c.PrintController = kontroller
        End Sub

        Public Sub ShowPageDialog()
            Using d As New PageSetupDialog With {.Document = c}
                d.ShowDialog()
            End Using
        End Sub

        Public Sub Print()
            c.Print()
        End Sub
    End Class
End Class
