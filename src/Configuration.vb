''' <summary>
''' The database settings of CFG.INI, read by ConfigLoader from its Key=Value lines.
''' </summary>
Public Module Configuration
    Public CFDataSource As String = ""
    Public CFDatabase As String = ""
    Public CFDatabase2 As String = ""
    Public CFUser As String = ""
    Public CFPasswd As String = ""

    Public Sub ConfigLoader(ByVal Path As String)
        For Each Line As String In System.IO.File.ReadAllLines(Path)
            ' Only the first "=" splits the line, so "DATABASE=a=b" gives the value "a=b".
            Dim Pos As Integer = Line.IndexOf("="c)
            ' Pos is -1 when there is no "=" and 0 when the key is empty, so both kinds of line
            ' are skipped.
            If Pos > 0 Then
                Dim Value As String = Line.Substring(Pos + 1).Trim
                ' Keys match after trimming, regardless of case; unknown keys are ignored, and a
                ' repeated key keeps its last value.
                Select Case Line.Substring(0, Pos).Trim.ToUpper
                    Case "DATASOURCE" : CFDataSource = Value
                    Case "DATABASE" : CFDatabase = Value
                    Case "DATABASE2" : CFDatabase2 = Value
                    Case "USER" : CFUser = Value
                    Case "PASSWORD" : CFPasswd = Value
                End Select
            End If
        Next
    End Sub
End Module
