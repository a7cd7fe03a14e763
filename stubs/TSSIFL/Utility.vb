' Stand-in for TSSIFL.Utility of the maker's library, which can't be had: settings in the
' application database, string and INI helpers, the desktop shell, weekday ordinals, and a
' licence check that always refuses.
Imports System.Text

Namespace TSSIFL.Utility
    ' Application settings, kept in the table settings(name, value) of the application database.
    Public Class OV
        Private ReadOnly _ss As Db.SQLiteService

        ' The owner and section arguments are accepted as callers pass them; this stand-in keeps
        ' every setting in the one settings table.
        Public Sub New(ByVal ss As Db.SQLiteService, ByVal owner As Object, ByVal section As String)
            _ss = ss
        End Sub

        Public Function GetAppSetting(ByVal name As String) As String
            Return _ss.Retrieve1V("SELECT value FROM settings WHERE name = @p0", name)
        End Function

        Public Sub SetAppSetting(ByVal name As String, ByVal value As String)
            _ss.Modify("INSERT OR REPLACE INTO settings(name, value) VALUES(@p0, @p1)", name, value)
        End Sub
    End Class

    Public Module General
        Public Function InStrings(ByVal value As String, ByVal ParamArray values() As String) As Boolean
            Return Array.IndexOf(values, value) > -1
        End Function

        ' The licence check. This stand-in has no licence server behind it: it refuses every key
        ' and leaves the licence values as they are.
        Public Function VerifyKey(ByVal key As String, ByVal product As String, ByRef company As String, ByRef user As String,
                                  ByRef type As String, ByRef canUpgrade As Boolean, ByRef maxVer As String) As Boolean
            Return False
        End Function
    End Module

    Public Class TFile
        ' Reads one value of an INI file, as the Windows profile functions do: section and key
        ' without regard to case, the value trimmed and without surrounding quotes, empty if absent.
        Public Shared Function ReadIni(ByVal file As String, ByVal section As String, ByVal key As String) As String
            Dim inSection As Boolean = False
            For Each line As String In System.IO.File.ReadAllLines(file, Encoding.Default)
                Dim l As String = line.Trim
                If l.StartsWith("[") AndAlso l.EndsWith("]") Then
                    inSection = String.Equals(l.Substring(1, l.Length - 2).Trim, section, StringComparison.OrdinalIgnoreCase)
                ElseIf inSection AndAlso l.IndexOf("=") > 0 AndAlso
                       String.Equals(l.Substring(0, l.IndexOf("=")).Trim, key, StringComparison.OrdinalIgnoreCase) Then
                    Dim v As String = l.Substring(l.IndexOf("=") + 1).Trim
                    If v.Length > 1 AndAlso v.StartsWith("""") AndAlso v.EndsWith("""") Then v = v.Substring(1, v.Length - 2)
                    Return v
                End If
            Next
            Return String.Empty
        End Function

        ' Opens a file or folder through the desktop shell, as SelfService.OpenRes does.
        Public Shared Sub ExecFileFolder(ByVal path As String)
            Shell("explorer """ & path.Replace("""", "") & """", AppWinStyle.NormalFocus)
        End Sub
    End Class

    Public Class TDateTime
        ' "weekday|ordinal|day", where ordinal (1 to 5) counts that weekday in its month; a fourth
        ' part "Last" is added when no later such weekday is in the month.
        Public Shared Function GetWeekdayOrdinal(ByVal d As Date) As String
            Dim s As String = CInt(d.DayOfWeek) & "|" & ((d.Day - 1) \ 7 + 1) & "|" & d.Day
            If d.AddDays(7).Month <> d.Month Then s &= "|Last"
            Return s
        End Function
    End Class
End Namespace
