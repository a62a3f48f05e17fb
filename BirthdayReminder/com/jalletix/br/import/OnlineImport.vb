Imports BirthdayReminderUtil.com.jalletix.br.bo
Imports BirthdayReminderUtil.com.jalletix.br.service
Namespace com.jalletix.br.import
''' <summary>
''' Wraps the event array returned by OnlineUtil. fileName is not used, and index is a 0-based
''' position in that array.
''' </summary>
Public Class OnlineImport
    Implements ImportInterface

    ''' <summary>
    ''' Only ParseFile fills this array and only Cleanup clears it. Each getter indexes it directly,
    ''' so calling a getter before ParseFile or after Cleanup throws a NullReferenceException.
    ''' </summary>
    Dim BOList() As EventBO
    ''' <summary>
    ''' There is no bounds check here or in the other getters, so an index outside 0 to the
    ''' ParseFile count minus one throws IndexOutOfRangeException.
    ''' </summary>
    Public Function GetContactNumber(ByVal index As Integer) As String Implements ImportInterface.GetContactNumber
        Return BOList(index).contactNumber
    End Function

    Public Function GetEmailAddress(ByVal index As Integer) As String Implements ImportInterface.GetEmailAddress
        Return BOList(index).emailAddress
    End Function

    ''' <summary>
    ''' The date is returned as the record holds it, with no parsing and no fallback to today as the
    ''' file importers apply.
    ''' </summary>
    Public Function GetEventDate(ByVal index As Integer) As Date Implements ImportInterface.GetEventDate
        Return BOList(index).eventDate
    End Function

    Public Function GetEventName(ByVal index As Integer) As String Implements ImportInterface.GetEventName
        Return BOList(index).eventName
    End Function

    Public Function GetEventType(ByVal index As Integer) As String Implements ImportInterface.GetEventType
        Return BOList(index).eventType
    End Function

    Public Function GetPhotoPath(ByVal index As Integer) As String Implements ImportInterface.GetPhotoPath
        ' The online records supply no photo path or image.
        Return ""
    End Function

    ''' <summary>
    ''' The reminder settings come from each record, whereas the Excel and Gmail importers return
    ''' fixed values.
    ''' </summary>
    Public Function GetRemindOn(ByVal index As Integer) As Integer Implements ImportInterface.GetRemindOn
        Return BOList(index).remindOn
    End Function

    Public Function GetShowHint(ByVal index As Integer) As Boolean Implements ImportInterface.GetShowHint
        Return BOList(index).showHint
    End Function

    Public Function GetUseYear(ByVal index As Integer) As Boolean Implements ImportInterface.GetUseYear
        Return BOList(index).useYear
    End Function

    Public Function ParseFile(ByVal fileName As String) As Integer Implements ImportInterface.ParseFile
        ' Each call replaces the array, so records from an earlier call are dropped.
        BOList = Birthday_Reminder.com.jalletix.br.modules.OnlineUtil.GetOnlineEvents()
        ' A Nothing result from OnlineUtil throws here rather than returning 0.
        Return BOList.Length
    End Function

    Public Function Cleanup() As Boolean Implements ImportInterface.Cleanup
        ' Until ParseFile runs again, every getter except GetPhotoPath and GetPhotoImage throws.
        BOList = Nothing
        Return True
    End Function

    Public Function GetPhotoImage(ByVal index As Integer) As Byte() Implements ImportInterface.GetPhotoImage
        Return Nothing
    End Function

    ''' <summary>
    ''' The getters take an explicit index, so there is no cursor to advance here, unlike the
    ''' database importer's reader.
    ''' </summary>
    Public Sub MoveNext() Implements ImportInterface.MoveNext

    End Sub
End Class
End Namespace
