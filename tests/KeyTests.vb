''' <summary>
''' Checks how the screen handles the Enter key. PressEnter feeds a raw key-down message through a
''' control's pre-processing, as the message loop would, then pumps messages and records which
''' key-downs reach that control. The test expects a Tab on input controls, including ones added at
''' run time, and on the close button no key and a disposed form.
''' </summary>
Public Class KeyTests
    ' Presses Enter on m_name as the message loop does and gives back the keys that then reach it.
    Private Shared Function PressEnter(ByVal m_form As Form, ByVal m_name As String) As List(Of Keys)
        Dim mKeys As New List(Of Keys)
        Dim mControl As Control = m_form.Controls.Find(m_name, True)(0)
        AddHandler mControl.KeyDown, Sub(s, e) mKeys.Add(e.KeyCode)
        mControl.Select()
        Dim mMsg = Message.Create(mControl.Handle, &H100, New IntPtr(Keys.Enter), IntPtr.Zero)
        ' True means the form took Enter before the control saw it, so any Tab it sends arrives
        ' only while the loop below pumps messages.
        Assert.True(mControl.PreProcessMessage(mMsg))
        For i = 1 To 10
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Next
        Return mKeys
    End Function

    <Fact>
    Public Sub EnterSendsTabOnInputControlsAndClicksButtons()
        Using mForm = OpenScreen(Nothing)
            mForm.Controls.Add(New TextBox With {.Name = "text"})
            mForm.Controls.Add(New ComboBox With {.Name = "combo"})
            For Each mName In {"text", "combo", "newpostdate"}
                Assert.Equal({Keys.Tab}, PressEnter(mForm, mName).ToArray())
            Next
            Assert.True(mForm.Visible)
            Assert.Empty(PressEnter(mForm, "cmdExt"))
            Assert.True(mForm.IsDisposed)
        End Using
    End Sub
End Class
