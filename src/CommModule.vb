Imports System
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient
Module CommModule
    Dim mQuery As String

    ''' <summary>
    ''' Reads the input by fixed positions (day or month at 1 and 4, four-digit year at 7), so it
    ''' needs zero-padded two-digit parts with single separators; a format starting with "DD" means
    ''' day first, any other format is read as month first.
    ''' </summary>
    Public Function dtos(ByVal m_date As String, ByVal dt_format As String) As String
        If Mid(dt_format, 1, 2).ToUpper = "DD" Then
            dtos = Mid(m_date, 7, 4) & Mid(m_date, 4, 2) & Mid(m_date, 1, 2)  'YYYYMMDD
        Else
            dtos = Mid(m_date, 7, 4) & Mid(m_date, 1, 2) & Mid(m_date, 4, 2)  'YYYYMMDD
        End If
    End Function
    ''' <summary>
    ''' Reverses dtos: it takes an 8-character YYYYMMDD string and rebuilds it with "/" separators
    ''' in the order chosen by the same "DD" test on the format.
    ''' </summary>
    Public Function stod(ByVal m_date As String, ByVal dt_format As String) As String
        If Mid(dt_format, 1, 2).ToUpper = "DD" Then
            stod = Mid(m_date, 7, 2) & "/" & Mid(m_date, 5, 2) & "/" & Mid(m_date, 1, 4)   'DD/MM/YYYY
        Else
            stod = Mid(m_date, 5, 2) & "/" & Mid(m_date, 7, 2) & "/" & Mid(m_date, 1, 4)  'MM/DD/YYYY
        End If
    End Function
    Public Function calcDiv(ByVal f_numeric1 As Double, ByVal f_numeric2 As Double) As Double
        ' Either operand being zero returns 0, so a zero divisor gives 0 rather than infinity or
        ' NaN.
        If f_numeric1 <> 0 And f_numeric2 <> 0 Then
            Return f_numeric1 / f_numeric2
        Else
            Return 0.0
        End If
    End Function
    Public Function DecText(ByVal mtext) As String
        DecText = ""
        For cnt = 1 To mtext.ToString.Length
            ' Lowers each character code by 10, undoing EncText one character at a time.
            DecText = DecText & Chr(Asc(Mid(mtext, cnt, 1)) - 10)
        Next
    End Function
    Public Function EncText(ByVal mtext) As String
        EncText = ""
        For cnt = 1 To mtext.ToString.Length
            EncText = EncText & Chr(Asc(Mid(mtext, cnt, 1)) + 10)
        Next
    End Function
    Public Function EncPwd(ByVal m_pwd) As String
        EncPwd = ""
        ' Upper-cases each character before shifting its code up by 1, so the original letter case
        ' is lost.
        For cnt = 1 To Len(m_pwd)
            EncPwd = EncPwd + Chr(Asc(UCase(Mid(m_pwd, cnt, 1))) + 1)
        Next
    End Function
    Public Function DecPwd(ByVal m_pwd) As String
        DecPwd = ""
        For cnt = 1 To Len(m_pwd)
            ' Also upper-cases each character before shifting back by 1.
            DecPwd = DecPwd + Chr(Asc(UCase(Mid(m_pwd, cnt, 1))) - 1)
        Next
    End Function
    Public Function GetProp(ByVal bran_code As Decimal, ByVal prop_name As String) As String
        Dim mTable As DataTable = GetData(dsnCompType, dsnCompStr, "select * from adconfig")
        Dim mdatavalue As String = ""
        For i As Integer = 0 To mTable.Rows.Count - 1
            ' Takes the first row whose branch code matches and whose stored name equals the
            ' upper-cased property name, so names must be stored in upper case; returns "" if none
            ' match.
            If bran_code = Val(mTable.Rows(i).Item("brancode")) And UCase(prop_name) = mTable.Rows(i).Item("propname") Then
                mdatavalue = mTable.Rows(i).Item("propvalue")
                Exit For
            End If
        Next
        Return mdatavalue
    End Function
    Public Function GetElement(m_string As String, m_elementfm As String, m_elementto As String) As String
        If IsDBNull(m_string) Or IsDBNull(m_elementfm) Or IsDBNull(m_elementto) Then Return ""
        If Len(Trim(m_string)) <= 0 Or Len(Trim(m_elementfm)) <= 0 Or Len(Trim(m_elementto)) <= 0 Then Return ""
        If Len(Trim(m_string)) <= Len(Trim(m_elementfm)) Then Return ""
        If UCase(m_string).Contains(UCase(m_elementfm)) Then
            Dim fmpos As Decimal = 0
            fmpos = (m_string.ToUpper.IndexOf(UCase(m_elementfm)))
            ' Example: "name=abc;" with "name=" and ";" gives fmpos 0+5+1=6 and topos 8, so cnt=3
            ' and Mid returns "abc"; a missing or earlier terminator makes topos smaller and
            ' returns "".
            fmpos = fmpos + Len(m_elementfm) + 1
            Dim topos As Decimal = 0
            topos = (m_string.ToUpper.IndexOf(UCase(m_elementto)))
            Dim cnt As Decimal = 0
            cnt = (topos - fmpos) + 1
            Dim m_val As String
            If topos >= fmpos Then
                m_val = ""
                m_val = Mid(m_string, fmpos, cnt)
                Return m_val
            Else
                Return ""
            End If
        End If
        Return ""
    End Function

End Module
