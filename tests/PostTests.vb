''' <summary>
''' Drives the post button against the database. Answer replies to each message box in turn and
''' keeps its text, and Stored reads back the saved date, so each step checks both the prompts and
''' what was written.
''' </summary>
Public Class PostTests
    ' Answers the next message boxes in turn and gives back their texts.
    Private Shared Function Answer(ByVal ParamArray m_answers() As DialogResult) As List(Of String)
        Dim mTexts As New List(Of String)
        Dim mAnswered As New List(Of Form)
        ' The timer ticks inside a box's modal loop while PerformClick is blocked, so the boxes
        ' are answered on the same thread.
        Dim mTimer As New Timer With {.Interval = 50}
        AddHandler mTimer.Tick,
            Sub()
                For Each mBox As Form In Application.OpenForms
                    ' The screen and boxes already answered are skipped, and only one new box is
                    ' handled per tick.
                    If TypeOf mBox Is ADPosting OrElse mAnswered.Contains(mBox) Then Continue For
                    mAnswered.Add(mBox)
                    ' The text comes through reflection from the box's non-public msgbox_text
                    ' field.
                    mTexts.Add(mBox.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(mBox))
                    mBox.DialogResult = m_answers(mTexts.Count - 1)
                    If mTexts.Count = m_answers.Length Then mTimer.Stop()
                    Exit For
                Next
            End Sub
        mTimer.Start()
        Return mTexts
    End Function

    Private Shared Function Stored() As String
        Return DBFunctions.GetItem(DBFunctions.dsnCompType, DBFunctions.dsnCompStr, "select postdate from adposting")
    End Function

    <Fact>
    Public Sub PostAsksThenStoresTheNewDateOrShowsTheFailure()
        Using mForm = OpenScreen("20261231")
            Dim mPost As Button = mForm.Controls.Find("cmdRecalc", True)(0)
            Dim mTexts = Answer(DialogResult.No)
            mPost.PerformClick()
            Assert.Equal({"Are You Sure, Post Above Date ?"}, mTexts.ToArray)
            Assert.Equal("20261231", Stored())
            Assert.True(mForm.Visible)

            Dim mConn = DBFunctions.dsnCompStr
            ' Prefixing the password makes the connection fail, so the second box shows the error
            ' and the stored date stays.
            DBFunctions.dsnCompStr = mConn.Replace("Pwd=", "Pwd=wrong")
            mTexts = Answer(DialogResult.Yes, DialogResult.OK)
            mPost.PerformClick()
            DBFunctions.dsnCompStr = mConn
            Assert.StartsWith("Failed ...... ", mTexts(1))
            Assert.Contains("Access denied", mTexts(1))
            Assert.Equal("20261231", Stored())
            Assert.True(mForm.Visible)

            ' With the real connection back, Yes then OK posts 20261231 plus one day and closes
            ' the screen.
            mTexts = Answer(DialogResult.Yes, DialogResult.OK)
            mPost.PerformClick()
            Assert.Equal("Process Completed.........", mTexts(1))
            Assert.Equal("20270101", Stored())
            Assert.True(mForm.IsDisposed)
        End Using
    End Sub
End Class
