Imports System.Globalization
Imports System.IO
''' <summary>
''' Start-up choice of the UI language: English (the program's own texts) or a culture whose
''' satellite &lt;culture&gt;\EvdaRel.resources.dll the Updater has put beside the exe. The choice is
''' kept in .\config\Language.txt (the culture name, "en" for English).
''' </summary>
Public Class SelectLanguage

    ''' <summary>
    ''' always_show True: always ask. False: ask only when no usable choice is saved (a first
    ''' start); otherwise apply the saved choice.
    ''' </summary>
    Public Sub LoadSettingsAndShow(ByVal always_show As Boolean)
        Dim functions As New Evdarel_Functions_Class
        Dim saved As String = functions.GetFileContents(".\config\Language.txt").Trim
        Dim satellite As String = GetType(SelectLanguage).Assembly.GetName().Name & ".resources.dll"
        Dim choice As CultureInfo = Nothing

        ListBox_Language.Items.Add(CultureInfo.GetCultureInfo("en"))
        For Each folder As String In Directory.GetDirectories(My.Application.Info.DirectoryPath)
            If File.Exists(Path.Combine(folder, satellite)) Then
                Try
                    Dim culture As CultureInfo = CultureInfo.GetCultureInfo(Path.GetFileName(folder))
                    If Not ListBox_Language.Items.Contains(culture) Then ListBox_Language.Items.Add(culture)
                Catch ex As CultureNotFoundException
                    Trace.WriteLine("Not a language folder: " & folder)
                End Try
            End If
        Next
        For Each culture As CultureInfo In ListBox_Language.Items
            If culture.Name = saved Then choice = culture
        Next

        If always_show Or choice Is Nothing Then
            If choice Is Nothing Then ListBox_Language.SelectedIndex = 0 Else ListBox_Language.SelectedItem = choice
            If ShowDialog() = DialogResult.OK And ListBox_Language.SelectedItem IsNot Nothing Then
                choice = ListBox_Language.SelectedItem
                If Not Directory.Exists(".\config") Then Directory.CreateDirectory(".\config")
                functions.SaveTextToFile(choice.Name, ".\config\Language.txt")
            End If
        End If
        If choice IsNot Nothing Then Use_Language(choice)
    End Sub
End Class
