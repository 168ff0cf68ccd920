' A Windows form lets the user move the posting date stored in the adposting table forward. On
' load it builds the window title from session values in DLLModule, reads permission flags from
' the access string, and seeds the current-date picker with the table's latest postdate and the
' new-date picker with the day after it. The Recalc button asks for confirmation, writes the new
' date to the table, and closes the form on success. Pressing Enter in text boxes, combo boxes and
' date pickers moves focus like Tab.
Imports System.IO

Public Class ADPosting
    Private ActiInit As VariantType
    Private CurRec As VariantType
    Private AddMode As VariantType
    Private misErrors As VariantType
    Private mQuery As String
    Private MaxCode As VariantType
    Private CurrCode As VariantType
    Private mErrMessage As String
    Private AlowAdd As Boolean
    Private AlowEdt As Boolean
    Private AlowDel As Boolean
    Private AlowPrnt As Boolean
    Private sPostDate As Date
    Dim mdtfmtdisp As String = "dd/MMM/yyyy"
    ''' <summary>
    ''' Enter is replaced by a Tab keystroke for TextBox, ComboBox and DateTimePicker controls, and
    ''' returning True stops the form's default Enter handling. Other controls and all other keys go
    ''' to the base handler.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim keyCode As System.Windows.Forms.Keys = CType(msg.WParam.ToInt32, Keys)
        Dim mTypeName As String

        Select Case keyCode
            Case Keys.Enter
                mTypeName = Me.ActiveControl.GetType.Name.ToUpper
                If mTypeName = "TextBox".ToUpper Then
                    System.Windows.Forms.SendKeys.Send("{tab}") : Return True
                ElseIf mTypeName = "ComboBox".ToUpper Then
                    System.Windows.Forms.SendKeys.Send("{tab}") : Return True
                ElseIf mTypeName = "DateTimePicker".ToUpper Then
                    System.Windows.Forms.SendKeys.Send("{tab}") : Return True
                Else
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End If
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
    End Function

    Private Sub ADPosting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim AssemblyVersion As String = ""
        Dim dllName As String
        dllName = Me.[GetType]().Assembly.GetName().Name
        dllName += ".dll"
        Dim versionInfo As System.Diagnostics.FileVersionInfo
        ' The version shown in the title is read from the component's DLL file, and it stays blank
        ' if that file is not found under sComponentPath.
        If File.Exists(DLLModule.sComponentPath & "\" & dllName) Then
            versionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(DLLModule.sComponentPath & "\" & dllName)
            AssemblyVersion = versionInfo.FileVersion.ToString
        End If
        Me.Text = DLLModule.sMenudesc & " @ " & DLLModule.sCompName & " (" & DLLModule.sUserId & ") Ver. " & AssemblyVersion
        ToolStripLabel4.Text = DBFunctions.sRelDTTM
        ' Each of the first four characters of the access string is one permission flag, where "1"
        ' means allowed. For example, "1101" allows add, edit and print but not delete.
        AlowAdd = Mid(DLLModule.sAccess, 1, 1) = "1"
        AlowEdt = Mid(DLLModule.sAccess, 2, 1) = "1"
        AlowDel = Mid(DLLModule.sAccess, 3, 1) = "1"
        AlowPrnt = Mid(DLLModule.sAccess, 4, 1) = "1"
        ActiInit = VariantType.Empty : CurRec = VariantType.Empty : AddMode = VariantType.Empty
        postdate.Format = DateTimePickerFormat.Custom
        postdate.Value = Now()
        newpostdate.Format = DateTimePickerFormat.Custom
        newpostdate.Value = Now()
        Dim cPostDate As String
        Dim dPostDate As Date
        ' GetItem returns the latest posting date as text. A blank result leaves the picker at
        ' today.
        cPostDate = DBFunctions.GetItem(DBFunctions.dsnCompType, DBFunctions.dsnCompStr, "select max(postdate) as postdate from adposting ")
        If IsDBNull(cPostDate) Then
        ElseIf Len(Trim(cPostDate)) <= 0 Then
        Else
            ' stod gives dd/MM/yyyy text, read day-first on any culture.
            dPostDate = Date.ParseExact(CommModule.stod(cPostDate, mdtfmtdisp), "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
            postdate.Value = dPostDate
        End If
        ' The proposed date is always one day after the shown posting date, and AddDays handles
        ' month and year rollover.
        newpostdate.Value = postdate.Value.AddDays(1)
    End Sub

    Private Sub cmdext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExt.Click
        Me.Close()
    End Sub

    Private Sub cmdRecalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRecalc.Click
        misErrors = VariantType.Empty
        If misErrors > 0 Then Exit Sub
        Dim mAns As MsgBoxResult
        mAns = MsgBox("Are You Sure, Post Above Date ?", MsgBoxStyle.YesNo, "Question")
        If mAns <> MsgBoxResult.Yes Then Exit Sub
        mErrMessage = ""
        ' The statement has no WHERE clause, so every adposting row receives the new date, written
        ' as yyyyMMdd text.
        mQuery = "update adposting set postdate='" & Format(newpostdate.Value, "yyyyMMdd") & "' "
        ' Exec_SQL returns an error message, and empty text means success. On failure the message
        ' is shown and the form stays open.
        mErrMessage = DBFunctions.Exec_SQL(DBFunctions.dsnCompType, DBFunctions.dsnCompStr, mQuery)
        If Len(Trim(mErrMessage)) > 0 Then MsgBox("Failed ...... " & Trim(mErrMessage)) : Exit Sub
        MsgBox("Process Completed.........")
        Me.Close()
    End Sub
End Class
