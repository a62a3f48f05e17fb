Namespace com.jalletix.br.factory
''' <summary>
''' Makes the screens that frmController shows in its MDI area, by their class name.
''' </summary>
Public Class FormFactory
    Private Shared _instance As FormFactory

    Public Shared Function GetInstance() As FormFactory
        If _instance Is Nothing Then
            _instance = New FormFactory
        End If
        Return _instance
    End Function

    '--------------------------------------------------
    'Name       : GetForm
    'Parameters : ByVal name As String: the form's class name, e.g. "frmMain"
    'Returns    : A new instance of that form
    '--------------------------------------------------
    Public Function GetForm(ByVal name As String) As Form
        Return CType(Activator.CreateInstance(GetType(FormFactory).Assembly.GetType("Birthday_Reminder." & name, True)), Form)
    End Function
End Class
End Namespace
