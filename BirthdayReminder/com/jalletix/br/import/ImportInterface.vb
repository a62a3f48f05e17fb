' Declares an importer contract. ParseFile takes a file name and returns an Integer. Index-based
' getters return each event field, including the remind-on value and the raw photo bytes. MoveNext
' and Cleanup complete the members. The shown code defines no order between these calls, nor how
' the index relates to MoveNext.
Namespace com.jalletix.br.import
Public Interface ImportInterface
    Function ParseFile(ByVal fileName As String) As Integer
    Function GetEventName(ByVal index As Integer) As String
    Function GetEventType(ByVal index As Integer) As String
    Function GetEventDate(ByVal index As Integer) As Date
    Function GetUseYear(ByVal index As Integer) As Boolean
    Function GetContactNumber(ByVal index As Integer) As String
    Function GetEmailAddress(ByVal index As Integer) As String
    Function GetPhotoPath(ByVal index As Integer) As String
    Function GetRemindOn(ByVal index As Integer) As Integer
    Function GetShowHint(ByVal index As Integer) As Boolean
    Function GetPhotoImage(ByVal index As Integer) As Byte()

    Function Cleanup() As Boolean
    Sub MoveNext()
End Interface
End Namespace
