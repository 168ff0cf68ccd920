''' <summary>
''' Checks what the screen shows on opening: the title built from the settings, the release text
''' from sRelDTTM in ToolStrip2, the stored date in postdate and the next day in newpostdate, with
''' today and tomorrow when nothing is stored. It also checks that the close button disposes the
''' form.
''' </summary>
Public Class ScreenTests
    <Fact>
    Public Sub ShowsTitleLastPostDateAndNextDay()
        Dim mCulture = Threading.Thread.CurrentThread.CurrentCulture
        ' The culture is pinned for the dated case and restored in Finally, so later tests run
        ' under the original one.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            Using mForm = OpenScreen("20261231")
                Assert.Equal("Post Period @ Test Co (tester) Ver. 1.0.0.0", mForm.Text)
                Assert.Equal("Rel. test", CType(mForm.Controls.Find("ToolStrip2", True)(0), ToolStrip).Items(0).Text)
                Assert.Equal(#12/31/2026#, Picker(mForm, "postdate").Value.Date)
                Assert.Equal(#1/1/2027#, Picker(mForm, "newpostdate").Value.Date)
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = mCulture
        End Try
        Using mForm = OpenScreen(Nothing)
            Assert.Equal(Today, Picker(mForm, "postdate").Value.Date)
            Assert.Equal(Today.AddDays(1), Picker(mForm, "newpostdate").Value.Date)
        End Using
    End Sub

    <Fact>
    Public Sub CloseClosesTheScreen()
        Using mForm = OpenScreen(Nothing)
            CType(mForm.Controls.Find("cmdExt", True)(0), Button).PerformClick()
            Assert.True(mForm.IsDisposed)
        End Using
    End Sub
End Class
