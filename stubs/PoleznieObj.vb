' Stand-in for the runtime's helper object PoleznieObj ("_Файлы и папки", "_Текст", "_Экран", ...)
' and its Props: files, text and screen pictures.
Imports System.Drawing
Imports System.IO
Imports System.Text

Public Class PoleznieObj
    Public ReadOnly Imya As String
    Public ReadOnly Props As New Svoistva

    Public Sub New(ByVal imya As String)
        Me.Imya = imya
    End Sub

    Public ReadOnly Property MyObj As Object
        Get
            Return Me
        End Get
    End Property

    Public Class Svoistva
        ' The file's text, or "" where there is no such file. "по умолчанию" is UTF-8.
        Public Function Openfile(ByVal put As String, ByVal kodirovka As String) As String
            Dim p As String = PolnyiPut(put)
            If Not File.Exists(p) Then Return ""
            Return File.ReadAllText(p, Kodirovat(kodirovka))
        End Function

        Public Sub Saveinfile(ByVal put As String, ByVal text As String, ByVal kodirovka As String)
            File.WriteAllText(PolnyiPut(put), text, Kodirovat(kodirovka))
        End Sub

        Public Function Getfilename(ByVal put As String) As String
            Return Path.GetFileName(put.Replace("\", "/"))
        End Function

        ' start counts from 1.
        Public Function Substring(ByVal text As String, ByVal start As Integer, ByVal length As Integer) As String
            Return Mid(text, start, length)
        End Function

        Public Function Charslength(ByVal text As String) As Integer
            Return Len(text)
        End Function

        ' A picture of the control with that unique name, as it is drawn now.
        Public Function Screenshotofobject(ByVal uniqName As String) As Image
            Return Snimok(DirectCast(RunProj.GetObjFromUniqName(uniqName), Control))
        End Function

        Private Shared Function Kodirovat(ByVal imya As String) As Encoding
            If imya = "по умолчанию" Then Return New UTF8Encoding(False)
            Return Encoding.GetEncoding(imya)
        End Function
    End Class
End Class
