' Запуск программы: окна и их элементы, уникальные имена, события "Created" и цикл сообщений.
Imports System.Reflection

Public Module Запуск
    Sub Main()
        Application.EnableVisualStyles()
        Начать()
        Application.Run()
    End Sub

    ' Строит программу и показывает окно загрузки; цикл сообщений запускает вызывающий.
    Public Sub Начать()
        Построить()
        RunProj.GetObjFromUniqName("Окно загрузки.Окно загрузки").Props.Show()
    End Sub

    ' Создаёт окна и элементы полей CodeAlg, регистрирует их под уникальными именами, раскладывает по
    ' окнам и один раз вызывает "Created" каждого окна; цикл сообщений не запускает.
    Public Sub Построить()
        RunProj.isINITIALIZATED = True
        Dim окна As New List(Of runF)
        For Each поле As PropertyInfo In GetType(CodeAlg).GetProperties(BindingFlags.Public Or BindingFlags.Static)
            Dim имя As String = УникальноеИмя(поле.Name)
            ' Через свойство WithEvents, чтобы за объектом следовали его Handles.
            If поле.GetValue(Nothing) Is Nothing Then
                поле.SetValue(Nothing, If(поле.PropertyType Is GetType(PoleznieObj), New PoleznieObj(имя.Split("."c)(1)), Activator.CreateInstance(поле.PropertyType)))
            End If
            RunProj.Registr(имя, поле.GetValue(Nothing))
            If TypeOf поле.GetValue(Nothing) Is runF Then окна.Add(DirectCast(поле.GetValue(Nothing), runF))
        Next
        Разложить()
        RunProj.isINITIALIZATED = False
        For Each окно As runF In окна
            окно.RaiseCreated()
        Next
    End Sub

    ' "Окно_программы0Панель_стока_10" -> "Окно программы.Панель стока 1": без последнего 0, раздел по
    ' первому 0, "_" снова пробел (ведущий "_" остаётся).
    Public Function УникальноеИмя(ByVal поле As String) As String
        Dim части As String() = поле.Substring(0, поле.Length - 1).Split(New Char() {"0"c}, 2)
        Return Пробелы(части(0)) & "." & Пробелы(части(1))
    End Function

    Private Function Пробелы(ByVal s As String) As String
        Return s.Substring(0, 1) & s.Substring(1).Replace("_", " ")
    End Function
End Module
