' Process-wide state shared by the forms. It holds a database service, query and version
' constants, defaults for fonts, mail and proxy settings, retry timing, license fields and two
' worker thread references. Other code reads and changes these fields directly, such as the
' license form.
Imports TSSIFL.Utility
Imports System.Threading

Module Declarer
    Public ss As New TSSIFL.Db.SQLiteService
    Public Const S_MACROS As String = "SELECT name, text, category, preset FROM macros"
    Public startPath As String = String.Empty
    Public upgradeExit As Boolean = False
    Public Const MAIN_VER As String = "2.0"
    Public Const BUILD_VER As String = "014"
    Public defFont As String = String.Empty
    Public defSize As Integer
    Public startPos As String = String.Empty
    Public defSMTP As String = String.Empty
    Public defProxy As String = String.Empty
    Public useProxy As Boolean
    Public ccMe As Boolean
    Public tryTimes As Integer
    Public tryInterval As Integer
    Public oboInterval As Integer
    Public ccEmail As String = String.Empty
    Public licenseType As String = "F"
    Public licensedUser As String = String.Empty
    Public licensedCompany As String = String.Empty
    Public canUpgrade As Boolean = True
    Public maxVer As String = "100.0"
    Public Const DB_PASSWD As String = "YOUR_DB_PASSWORD"
    Public ov As OV
    ''' <summary>
    ''' This is evaluated once, when the module is first used, so the end year is the year at that
    ''' moment.
    ''' </summary>
    Public copyright As String = "2011-" & Now.Year.ToString
    Public searcherThread As Thread
    Public emailerThread As Thread
End Module
