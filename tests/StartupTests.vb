''' <summary>
''' Checks that the start-up TestApp runs once leaves the main window visible, with a five-column
''' table, its main buttons, the save frame and a non-null PDFLib.
''' </summary>
<Collection("App")>
Public Class StartupTests

    <Fact>
    Public Sub MainWindowComesUpThroughStartUp()
        TestApp.Run(Sub()
                        With TestApp.Forms.FOknoNumberPDF
                            Assert.True(.Visible)
                            Assert.Equal(5, .Tablica.Columns.Count)
                            Assert.True(.Button_Number.Visible AndAlso .Button_Option.Visible AndAlso .Frame_Save.Visible)
                            Assert.NotNull(Global.NumberPDF.ModulPDF.PDFLib)
                        End With
                    End Sub)
    End Sub

End Class
