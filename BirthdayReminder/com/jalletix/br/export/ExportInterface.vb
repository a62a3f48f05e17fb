' Declares an exporter contract: initialise with a file name, write a header, write EventBO
' records, then save the file and report success as a Boolean.
Imports BirthdayReminderUtil.com.jalletix.br.bo

Namespace com.jalletix.br.export
Public Interface ExportInterface

    Sub Initialise(ByVal fileName As String)

    Sub WriteHeader()

    Sub WriteBO(ByVal bo As EventBO)

    Function SaveFile(ByVal fileName As String) As Boolean

End Interface
End Namespace
