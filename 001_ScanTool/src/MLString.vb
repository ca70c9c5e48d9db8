''' <summary>
''' Texts of the user interface in the language chosen at start-up (SelectLanguage). A language
''' other than English comes from its satellite assembly, &lt;culture&gt;\EvdaRel.resources.dll beside
''' the exe, which holds the string table "ScanTool.MLString" keyed by the text id ("493"…"960").
''' </summary>
Public Module MLString
    Private ReadOnly Tables As New Resources.ResourceManager("ScanTool.MLString", GetType(MLString).Assembly)
    ' Nothing while the program's own (English) texts are in use.
    Private Language_Table As Resources.ResourceSet

    ''' <summary>
    ''' The chosen language's text for id, or text itself when that language is English, has no
    ''' satellite or lacks the id.
    ''' </summary>
    Public Function ml_string(ByVal id As Integer, ByVal text As String) As String
        Dim s As String = Nothing
        If Language_Table IsNot Nothing Then s = Language_Table.GetString(id.ToString)
        If s Is Nothing Then Return text
        Return s
    End Function

    ' Only the UI culture follows the choice; number and date formats stay with the user's
    ' regional settings.
    Sub Use_Language(ByVal culture As Globalization.CultureInfo)
        Threading.Thread.CurrentThread.CurrentUICulture = culture
        Globalization.CultureInfo.DefaultThreadCurrentUICulture = culture
        ' English has no satellite, so this gives Nothing for it.
        Language_Table = Tables.GetResourceSet(culture, True, False)
        Trace.WriteLine("Language = " & culture.Name)
    End Sub
End Module
