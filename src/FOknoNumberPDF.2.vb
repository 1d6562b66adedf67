<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FOknoNumberPDF
    Inherits System.Windows.Forms.Form

    'обновление списка файлов с перетаскиванием строки таблицы на новое место 

    ' строки таблицы с какой перетаскиваем на новое место 

    ' номер строки за курсором мыши - на какую перемещаем строку таблицы

    ' прямоугольник строки за курсором мыши даже если за пределами строк
    Dim dragRect As Rectangle

    'Requis par le Concepteur Windows Form

End Class
