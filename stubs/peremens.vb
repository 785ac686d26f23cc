' Stand-in for the module "peremens" of the visual designer's runtime library, which is not in this
' repository and which no package registry serves: the project object, the closing flag and the
' helper routines that the generated handlers call.
Imports System.ComponentModel
Imports System.IO

Public Module peremens
    Public RunProj As New Proekt
    Public proj As New Proekt

    ' Yes/no from a Boolean or from "Да"/"Нет"/"True"/"False" text.
    Public Function returnBoolean(ByVal x As Object) As Boolean
        If TypeOf x Is Boolean Then Return CBool(x)
        Return DaOrNet(x)
    End Function

    Public Function DaOrNet(ByVal x As Object) As Boolean
        Dim s As String = UCase(Trim(CStr(If(x, ""))))
        Return s = UCase("Да") OrElse s = "TRUE"
    End Function

    ' The runtime speaks Russian, the language of the Props values, so a word is its own translation.
    Public Function trans(ByVal word As String, Optional ByVal a As Boolean = False, Optional ByVal b As Boolean = False, Optional ByVal c As Boolean = False, Optional ByVal d As Boolean = False) As String
        Return word
    End Function

    ' True drops the typed character: a text box refuses only the characters it is set to refuse.
    Public Function TextBoxAllow(ByVal sender As Object, ByVal e As KeyPressEventArgs) As Boolean
        Dim box As runT = TryCast(sender, runT)
        Return box IsNot Nothing AndAlso box.RefusedChars.IndexOf(e.KeyChar) >= 0
    End Function

    ' A link that asks for a new window opens in the same browser instead.
    Public Sub WebBrowser_NewWindowNado(ByVal sender As Object, ByVal e As CancelEventArgs)
        e.Cancel = True
        Dim w As runW = TryCast(sender, runW)
        If w IsNot Nothing AndAlso w.lastLink <> "" Then w.Navigate(w.lastLink)
    End Sub

    ' Paths in Props use "\": one that is not rooted, or that starts with "\", lies under the
    ' program's own folder; a rooted one (from a dialog) stays.
    Public Function PolnyiPut(ByVal put As String) As String
        Dim p As String = CStr(If(put, "")).Replace("\", "/")
        If Not CStr(If(put, "")).StartsWith("\") AndAlso Path.IsPathRooted(p) Then Return p
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, p.TrimStart("/"c))
    End Function
End Module

' The program: its unique names and the flags the handlers read.
Public Class Proekt
    Public isINITIALIZATED As Boolean
    Public isCLOSING As Boolean
    Private ReadOnly obekty As New Dictionary(Of String, Object)

    Public Sub Registr(ByVal uniqName As String, ByVal obj As Object)
        obekty(uniqName) = obj
    End Sub

    Public Function GetObjFromUniqName(ByVal uniqName As String) As Object
        Return obekty(uniqName)
    End Function
End Class

' Brackets every handler (object, event arguments, event name); the generated code reads nothing
' back from it, so this stand-in keeps nothing.
Public Class PropertysSobyt
    Public Sub New(ByVal obj As Object, ByVal e As Object, Optional ByVal roditel As Object = Nothing, Optional ByVal imya As String = "")
    End Sub

    Public Sub Zavershit()
    End Sub
End Class
