Imports System.Globalization
Imports System.Reflection
Imports BirthdayReminderUtil.com.jalletix.br.dvo

Namespace com.jalletix.br.util
''' <summary>
''' Keeps ConfigurationDVO in an ini file, one "Name=Value" line per setting. One shared instance:
''' the folder given to the first GetInstance call holds the file.
''' </summary>
Public Class IniUtil
    Private Const INI_FILE As String = "BirthdayReminder.ini"
    Private Const SECTION As String = "[Configuration]"
    Private Shared _instance As IniUtil
    Private _file As String

    Public Shared Function GetInstance(ByVal folder As String) As IniUtil
        If _instance Is Nothing Then
            _instance = New IniUtil
            _instance._file = IO.Path.Combine(folder, INI_FILE)
        End If
        Return _instance
    End Function

    Public Function GetConfiguration() As ConfigurationDVO
        Return ConfigurationDVO.GetInstance()
    End Function

    '--------------------------------------------------
    'Name       : LoadConfiguration
    'Purpose    : Reads every setting from the ini file; a setting (or the whole file) that is
    '           : missing takes its default.
    'Returns    : The shared ConfigurationDVO
    '--------------------------------------------------
    Public Function LoadConfiguration() As ConfigurationDVO
        Dim values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        If IO.File.Exists(_file) Then
            For Each line As String In IO.File.ReadAllLines(_file)
                Dim pos As Integer = line.IndexOf("="c)
                If pos > 0 Then values(line.Substring(0, pos).Trim()) = line.Substring(pos + 1)
            Next
        End If
        Dim config As ConfigurationDVO = ConfigurationDVO.GetInstance()
        Dim defaults As New ConfigurationDVO
        For Each prop As PropertyInfo In GetType(ConfigurationDVO).GetProperties()
            If values.ContainsKey(prop.Name) Then
                prop.SetValue(config, Convert.ChangeType(values(prop.Name), prop.PropertyType, CultureInfo.InvariantCulture), Nothing)
            Else
                prop.SetValue(config, prop.GetValue(defaults, Nothing), Nothing)
            End If
        Next
        Return config
    End Function

    '--------------------------------------------------
    'Name       : SaveConfiguration
    'Parameters : ByVal dvo As ConfigurationDVO
    'Purpose    : Writes every setting of dvo to the ini file
    'Returns    : False when the file could not be written
    '--------------------------------------------------
    Public Function SaveConfiguration(ByVal dvo As ConfigurationDVO) As Boolean
        Dim lines As New List(Of String)
        lines.Add(SECTION)
        For Each prop As PropertyInfo In GetType(ConfigurationDVO).GetProperties()
            lines.Add(prop.Name & "=" & Convert.ToString(prop.GetValue(dvo, Nothing), CultureInfo.InvariantCulture))
        Next
        Try
            IO.File.WriteAllLines(_file, lines.ToArray())
            Return True
        Catch ex As Exception
            Trace.TraceError("Could not save the configuration: " & ex.Message)
            Return False
        End Try
    End Function
End Class
End Namespace
