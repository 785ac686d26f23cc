' Event handlers for a chord-save window and a help window. Each handler does nothing while
' RunProj.isINITIALIZATED is true. Otherwise it creates a PropertysSobyt event object, does its
' work and then calls Zavershit. Controls are found by unique names of the form "Window.Control"
' through RunProj.GetObjFromUniqName, and their Props members are late-bound, which relies on
' Option Strict Off. The save path text is rebuilt whenever the chord name or the stored path
' changes, and the save button passes that text to the main window's table.
Option Strict Off
Imports System.Math
Imports System.Windows.Forms
Imports Kennedy.ManagedHooks
Imports Microsoft.VisualBasic
Imports System.Drawing
Imports System.Reflection
Imports System.Reflection.BindingFlags
Partial Module CodeAlg
#Region "Объявление объектов и их событий"
#Region "Объявление объектов"

#End Region

#Region "События"

  Public Sub Окно_сохранения_аккордов0Кнопка_закрытия0_Click(sender As Object, e As System.EventArgs) Handles Окно_сохранения_аккордов0Кнопка_закрытия0.Click
    ' Exits before the event object is created, so in this state nothing is closed, saved or
    ' rebuilt.
    If RunProj.isINITIALIZATED Then Exit Sub
    ' The PropertysSobyt created here must be matched by the Zavershit call at the end of the
    ' handler; every handler in this module keeps that pairing.
    Dim Sobytie As New PropertysSobyt(Окно_сохранения_аккордов0Кнопка_закрытия0.MyObj, e, Nothing, "Клик")
    'Код для реакции на событие событие клик
    RunProj.GetObjFromUniqName("Окно сохранения аккордов.Окно сохранения аккордов").Props.Close()
    Sobytie.Zavershit()
  End Sub

  ''' <summary>
  ''' Saves the main window's table to the path shown in "Текст папки сохранения" and then closes
  ''' the save window.
  ''' </summary>
  Public Sub Окно_сохранения_аккордов0Кнопка_сохранения0_Click(sender As Object, e As System.EventArgs) Handles Окно_сохранения_аккордов0Кнопка_сохранения0.Click
    If RunProj.isINITIALIZATED Then Exit Sub
    Dim Sobytie As New PropertysSobyt(Окно_сохранения_аккордов0Кнопка_сохранения0.MyObj, e, Nothing, "Клик")
    'Код для реакции на событие событие клик
    RunProj.GetObjFromUniqName("Окно программы.Таблица состояния стока").Props.Savetable(RunProj.GetObjFromUniqName("Окно сохранения аккордов.Текст папки сохранения").Props.Text)
    ' Closing happens only after Savetable has read the path text.
    RunProj.GetObjFromUniqName("Окно сохранения аккордов.Окно сохранения аккордов").Props.Close()
    Sobytie.Zavershit()
  End Sub

  ''' <summary>
  ''' Rebuilds the full file path as stored path, backslash, chord name and ".gcl"; for example,
  ''' "C:\Chords" and "Song" give "C:\Chords\Song.gcl", and an empty name gives "C:\Chords\.gcl".
  ''' </summary>
  Public Sub Окно_сохранения_аккордов0Текст_названия_аккордов0_Textchanged(sender As Object, e As System.EventArgs) Handles Окно_сохранения_аккордов0Текст_названия_аккордов0.TextChanged
    If RunProj.isINITIALIZATED Then Exit Sub
    Dim Sobytie As New PropertysSobyt(Окно_сохранения_аккордов0Текст_названия_аккордов0.MyObj, e, Nothing, "Изменение текста")
    'Код для реакции на событие событие изменение текста
    RunProj.GetObjFromUniqName("Окно сохранения аккордов.Текст папки сохранения").Props.Text = RunProj.GetObjFromUniqName("Окно сохранения аккордов.Память пути").Props.Value & "\" & RunProj.GetObjFromUniqName("Окно сохранения аккордов.Текст названия аккордов").Props.Text & ".gcl"
    Sobytie.Zavershit()
  End Sub

  ''' <summary>
  ''' Uses the same path formula as the name-change handler, so a change to the format must be made
  ''' in both.
  ''' </summary>
  Public Sub Окно_сохранения_аккордов0Память_пути0_Changedvalue(sender As Object, e As System.EventArgs) Handles Окно_сохранения_аккордов0Память_пути0.ChangedValue
    If RunProj.isINITIALIZATED Then Exit Sub
    Dim Sobytie As New PropertysSobyt(Окно_сохранения_аккордов0Память_пути0.MyObj, e, Nothing, "Изменилось значение")
    'Код для реакции на событие событие изменение значения
    RunProj.GetObjFromUniqName("Окно сохранения аккордов.Текст папки сохранения").Props.Text = RunProj.GetObjFromUniqName("Окно сохранения аккордов.Память пути").Props.Value & "\" & RunProj.GetObjFromUniqName("Окно сохранения аккордов.Текст названия аккордов").Props.Text & ".gcl"
    Sobytie.Zavershit()
  End Sub

  Public Sub Окно_справки0Окно_справки0_Formclosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Окно_справки0Окно_справки0.FormClosing
    If RunProj.isINITIALIZATED Then Exit Sub
    ' Moves focus back to the main window while the help window closes; the closing is not
    ' cancelled.
    Dim Sobytie As New PropertysSobyt(Окно_справки0Окно_справки0.MyObj, e, Nothing, "Закрытие окна")
    'Код для реакции на событие событие закрытие окна
    RunProj.GetObjFromUniqName("Окно программы.Окно программы").Props.Focus()
    Sobytie.Zavershit()
  End Sub

  ''' <summary>
  ''' The two help links act as tabs: this one hides the usage image, colours itself blue and
  ''' colours the other link black.
  ''' </summary>
  Public Sub Окно_справки0Как_читать_аккорды0_Click(sender As Object, e As System.EventArgs) Handles Окно_справки0Как_читать_аккорды0.Click
    If RunProj.isINITIALIZATED Then Exit Sub
    Dim Sobytie As New PropertysSobyt(Окно_справки0Как_читать_аккорды0.MyObj, e, Nothing, "Клик")
    'Код для реакции на событие событие клик
    RunProj.GetObjFromUniqName("Окно справки.изображение как пользоваться").Props.Visible = "Нет"
    ' Visible and Forecolor are given Russian words as strings rather than Boolean or Color
    ' values.
    RunProj.GetObjFromUniqName("Окно справки.Как читать аккорды").Props.Forecolor = "синий"
    RunProj.GetObjFromUniqName("Окно справки.Как пользоваться программой").Props.Forecolor = "черный"
    Sobytie.Zavershit()
  End Sub

  ''' <summary>
  ''' The mirror of the handler above: shows the usage image and makes this link the blue one.
  ''' </summary>
  Public Sub Окно_справки0Как_пользоваться_программой0_Click(sender As Object, e As System.EventArgs) Handles Окно_справки0Как_пользоваться_программой0.Click
    If RunProj.isINITIALIZATED Then Exit Sub
    Dim Sobytie As New PropertysSobyt(Окно_справки0Как_пользоваться_программой0.MyObj, e, Nothing, "Клик")
    'Код для реакции на событие событие клик
    RunProj.GetObjFromUniqName("Окно справки.изображение как пользоваться").Props.Visible = "Да"
    RunProj.GetObjFromUniqName("Окно справки.Как читать аккорды").Props.Forecolor = "черный"
    RunProj.GetObjFromUniqName("Окно справки.Как пользоваться программой").Props.Forecolor = "синий"
    Sobytie.Zavershit()
  End Sub

#End Region
#End Region

End Module
