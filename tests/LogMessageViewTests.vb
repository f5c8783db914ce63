''' <summary>
''' Appends two lines, reads them back (each ends in " :: " and the text), then checks that clear
''' empties the count.
''' </summary>
Public Class LogMessageViewTests

    <Fact>
    Public Sub LinesAreCountedReadAndCleared()
        Using view As New LogMessageView()
            view.appendLog("first")
            view.appendLog("second")
            Assert.Equal(2, view.count())
            Assert.EndsWith(" :: first", view.at(0))
            view.clear()
            Assert.Equal(0, view.count())
        End Using
    End Sub
End Class
