' Handles a click on the print menu item by filling a print window and then showing it. It puts
' screenshots of twelve numbered objects in the main window into twelve picture slots, and copies
' twelve numbered caption texts into matching labels. Every object, including the screen helper
' "_Полезные объекты._Экран", is found through RunProj.GetObjFromUniqName by its full
' "window.object" name string. The work runs between creating a PropertysSobyt event record and
' calling its Zavershit method.
Imports System.Security.Cryptography

Partial Module CodeAlg

    Public Sub Окно_программы0Меню_программы_GC_Печать0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Окно_программы0Меню_программы_GC_Печать0.Click
        ' While RunProj.isINITIALIZATED is True the handler returns at once, before Sobytie
        ' exists, so this path needs no Zavershit call.
        If RunProj.isINITIALIZATED = True Then Exit Sub

        ' Sobytie is paired with Zavershit at the end of this handler. Keep any added steps
        ' between the two.
        Dim Sobytie As New PropertysSobyt(Окно_программы0Меню_программы_GC_Печать0.MyObj, e, Nothing, "Клик")

        ' The twelve lines below follow one pattern: slot "Рисунок N" gets the image returned by
        ' Screenshotofobject for "Браузер стока N" with the same N, so for example Рисунок7 takes
        ' the shot of Браузер стока 7. The screen helper is looked up again on every line. A new
        ' slot needs a matching source name with the same number.
        RunProj.GetObjFromUniqName("Окно распечатки.Рисунок1").Props.Image = RunProj.GetObjFromUniqName("_Полезные объекты._Экран").Props.Screenshotofobject("Окно программы.Браузер стока 1")

        RunProj.GetObjFromUniqName("Окно распечатки.Рисунок2").Props.Image = RunProj.GetObjFromUniqName("_Полезные объекты._Экран").Props.Screenshotofobject("Окно программы.Браузер стока 2")

        RunProj.GetObjFromUniqName("Окно распечатки.Рисунок3").Props.Image = RunProj.GetObjFromUniqName("_Полезные объекты._Экран").Props.Screenshotofobject("Окно программы.Браузер стока 3")

        RunProj.GetObjFromUniqName("Окно распечатки.Рисунок4").Props.Image = RunProj.GetObjFromUniqName("_Полезные объекты._Экран").Props.Screenshotofobject("Окно программы.Браузер стока 4")

        RunProj.GetObjFromUniqName("Окно распечатки.Рисунок5").Props.Image = RunProj.GetObjFromUniqName("_Полезные объекты._Экран").Props.Screenshotofobject("Окно программы.Браузер стока 5")

        RunProj.GetObjFromUniqName("Окно распечатки.Рисунок6").Props.Image = RunProj.GetObjFromUniqName("_Полезные объекты._Экран").Props.Screenshotofobject("Окно программы.Браузер стока 6")

        RunProj.GetObjFromUniqName("Окно распечатки.Рисунок7").Props.Image = RunProj.GetObjFromUniqName("_Полезные объекты._Экран").Props.Screenshotofobject("Окно программы.Браузер стока 7")

        RunProj.GetObjFromUniqName("Окно распечатки.Рисунок8").Props.Image = RunProj.GetObjFromUniqName("_Полезные объекты._Экран").Props.Screenshotofobject("Окно программы.Браузер стока 8")

        RunProj.GetObjFromUniqName("Окно распечатки.Рисунок9").Props.Image = RunProj.GetObjFromUniqName("_Полезные объекты._Экран").Props.Screenshotofobject("Окно программы.Браузер стока 9")

        RunProj.GetObjFromUniqName("Окно распечатки.Рисунок10").Props.Image = RunProj.GetObjFromUniqName("_Полезные объекты._Экран").Props.Screenshotofobject("Окно программы.Браузер стока 10")

        RunProj.GetObjFromUniqName("Окно распечатки.Рисунок11").Props.Image = RunProj.GetObjFromUniqName("_Полезные объекты._Экран").Props.Screenshotofobject("Окно программы.Браузер стока 11")

        RunProj.GetObjFromUniqName("Окно распечатки.Рисунок12").Props.Image = RunProj.GetObjFromUniqName("_Полезные объекты._Экран").Props.Screenshotofobject("Окно программы.Браузер стока 12")


        ' Labels are paired by the same index: "Надпись печати N" takes the Text of "Название
        ' стока N", so label 3 shows caption 3. Adding a thirteenth slot means adding both a
        ' picture line and a caption line.
        RunProj.GetObjFromUniqName("Окно распечатки.Надпись печати 1").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Название стока 1").Props.Text
        RunProj.GetObjFromUniqName("Окно распечатки.Надпись печати 2").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Название стока 2").Props.Text
        RunProj.GetObjFromUniqName("Окно распечатки.Надпись печати 3").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Название стока 3").Props.Text
        RunProj.GetObjFromUniqName("Окно распечатки.Надпись печати 4").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Название стока 4").Props.Text
        RunProj.GetObjFromUniqName("Окно распечатки.Надпись печати 5").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Название стока 5").Props.Text
        RunProj.GetObjFromUniqName("Окно распечатки.Надпись печати 6").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Название стока 6").Props.Text
        RunProj.GetObjFromUniqName("Окно распечатки.Надпись печати 7").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Название стока 7").Props.Text
        RunProj.GetObjFromUniqName("Окно распечатки.Надпись печати 8").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Название стока 8").Props.Text
        RunProj.GetObjFromUniqName("Окно распечатки.Надпись печати 9").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Название стока 9").Props.Text
        RunProj.GetObjFromUniqName("Окно распечатки.Надпись печати 10").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Название стока 10").Props.Text
        RunProj.GetObjFromUniqName("Окно распечатки.Надпись печати 11").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Название стока 11").Props.Text
        RunProj.GetObjFromUniqName("Окно распечатки.Надпись печати 12").Props.Text = RunProj.GetObjFromUniqName("Окно программы.Название стока 12").Props.Text

        ' The print window is shown only after all 24 assignments above have run, so it opens
        ' already filled. Focus comes after Show so that it acts on the displayed window.
        RunProj.GetObjFromUniqName("Окно распечатки.Окно распечатки").Props.Show()
        RunProj.GetObjFromUniqName("Окно распечатки.Окно распечатки").Props.Focus()

        ' Closes the event record opened at the start. The handler has no Try/Finally, so this
        ' call is reached only when no step above throws.
        Sobytie.Zavershit()

    End Sub

End Module
