''' <summary>
''' Checks the main window as it first opens. It should show eight way headers, WAY0 to WAY7, and 32
''' row buttons starting at row 0. It should also show 32 × 8 = 256 cell buttons, each at least 20
''' pixels high.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Public Sub MainWindowShowsEightWaysAndTheGrid()
        RunUI(Sub()
                  Dim f = MainWindow()
                  Assert.True(f.Visible)
                  Assert.Equal({"WAY0", "WAY1", "WAY2", "WAY3", "WAY4", "WAY5", "WAY6", "WAY7"}, f.panelCol.Controls.OfType(Of Button).Select(Function(b) b.Text).ToArray())
                  Dim rows = f.panelRow.Controls.OfType(Of Button).ToList()
                  Assert.Equal(32, rows.Count)
                  Assert.Equal("0", rows(0).Text)
                  Assert.Equal(32 * 8, Cells(f).Count)
                  Assert.True(Cells(f).All(Function(c) c.Height >= 20))
              End Sub)
    End Sub

End Class
