Imports Microsoft.Win32
Imports Birthday_Reminder.Encryption

Namespace com.jalletix.br.modules
''' <summary>
''' Encryption of the stored passwords, this computer's id and the registration state.
''' </summary>
Public Module EncDec
    Private ReadOnly key As New Data("YOUR_KEY")
    Private Const REG_SUBKEY As String = "Software\Meryadhtrib"

    Public Function Encrypt(ByVal text As String) As String
        Dim algorithm As New Symmetric(Symmetric.Provider.Rijndael, True)
        Return algorithm.Encrypt(New Data(text), key).ToHex()
    End Function

    '--------------------------------------------------
    'Name       : Decrypt
    'Parameters : ByVal hexstream As String
    'Purpose    : Reverses Encrypt
    'Returns    : The text, or "" when nothing is stored or it cannot be decrypted
    '--------------------------------------------------
    Public Function Decrypt(ByVal hexstream As String) As String
        If String.IsNullOrEmpty(hexstream) Then Return ""
        Try
            Dim encryptedData As New Data()
            encryptedData.Hex = hexstream
            Return New Symmetric(Symmetric.Provider.Rijndael, True).Decrypt(encryptedData, key).ToString()
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function getMotherboardId() As String
        Return HardwareMotherboardID.nsMotherBoardID.MotherBoardID.GetMotherBoardID()
    End Function

    '--------------------------------------------------
    'Name       : GetComputerId
    'Purpose    : The encrypted motherboard id, as the register form shows it
    '--------------------------------------------------
    Public Function GetComputerId() As String
        Return CStr(New register().Encrypt(getMotherboardId()))
    End Function

    '--------------------------------------------------
    'Name       : IsFullVersion
    'Purpose    : Checks the registration values as frmRegister does: the stored code must
    '           : match the stored id, and the stored computer id this computer.
    '--------------------------------------------------
    Public Function IsFullVersion() As Boolean
        Dim regKey As RegistryKey = Registry.LocalMachine.OpenSubKey(REG_SUBKEY)
        If regKey Is Nothing Then Return False
        Dim userid As String = regKey.GetValue("USERID", "").ToString()
        If userid.Length < 16 Then Return False
        Dim regComp As New register
        Return userid.Substring(0, 16) = CStr(regComp.Decrypt(regKey.GetValue("LOCALPATH", "").ToString())) _
            AndAlso CStr(regComp.Encrypt(getMotherboardId())) = regKey.GetValue("CompID", "").ToString()
    End Function

    Public Function GetRegistrationKey() As String
        Dim regKey As RegistryKey = Registry.LocalMachine.OpenSubKey(REG_SUBKEY)
        If regKey Is Nothing Then Return ""
        Return CStr(New register().Decrypt(regKey.GetValue("LOCALPATH", "").ToString()))
    End Function

    '--------------------------------------------------
    'Name       : SetWorkingSet
    'Parameters : ByVal maxSize As Integer, ByVal minSize As Integer
    'Purpose    : Asks the system to trim the process to these bounds, where it can
    'Returns    : The process's working set in bytes
    '--------------------------------------------------
    Public Function SetWorkingSet(ByVal maxSize As Integer, ByVal minSize As Integer) As Long
        Dim proc As Process = Process.GetCurrentProcess()
        Try
            proc.MaxWorkingSet = New IntPtr(maxSize)
            proc.MinWorkingSet = New IntPtr(minSize)
        Catch ex As Exception
            ' Mono does not set working set bounds; the figure is still read.
        End Try
        Return proc.WorkingSet64
    End Function
End Module
End Namespace
