''' <summary>
''' Downloads every component named in an online update list into the program's folder, then starts
''' the main program. The Shown handler starts a worker thread that runs UpdateApplication. That
''' method copies proxy settings from the command line into OnlineUtil, reads the list and calls
''' DownloadFile for each component. The Set and Init helpers hand every control change back to the
''' UI thread. The status field keeps the form open until the worker has finished, and the worker
''' then closes the form.
''' </summary>
Public Class frmUpdate
    'Delegates to access the main thread
    Delegate Sub SetLabelCallback(ByVal [text] As [String])
    Delegate Sub SetProgressCallback(ByVal value As Integer)
    Delegate Sub InitProgressCallback(ByVal value As Integer)
    Delegate Sub SetSizeCallback(ByVal value As String)

    ''' <summary>
    ''' This stays False until UpdateApplication ends, and FormClosing cancels every close while it
    ''' is False, so the window cannot be shut during a download.
    ''' </summary>
    Dim status As Boolean = False

    Private Sub frmUpdate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If status Then
            e.Cancel = False
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub frmUpdate_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' A new Thread is a foreground thread, so the process stays alive until the update ends.
        Dim t As New Threading.Thread(AddressOf UpdateApplication)
        t.Start()
    End Sub

    Private Sub UpdateApplication()
        Try
            ' Each of the first four arguments is split at its colons and the second piece is
            ' kept, so "port:8080" gives "8080". A missing argument, or one without a colon,
            ' throws; the error is ignored and the field stays unset.
            OnlineUtil.ProxyServer = My.Application.CommandLineArgs(0).Split(":")(1)
        Catch ex As Exception

        End Try
        Try
            OnlineUtil.ProxyPort = My.Application.CommandLineArgs(1).Split(":")(1)
        Catch ex As Exception

        End Try
        Try
            OnlineUtil.ProxyUser = My.Application.CommandLineArgs(2).Split(":")(1)
        Catch ex As Exception

        End Try
        Try
            ' A split limit of two keeps colons inside the password, so "pass:a:b" gives "a:b".
            OnlineUtil.ProxyPassword = My.Application.CommandLineArgs(3).Split(New Char() {":"c}, 2)(1)
        Catch ex As Exception

        End Try


        Try
            SetLabel("Reading update information...")
            Dim output As String = OnlineUtil.GetDataFromURLUsingGET("http://www.welnerio.com/birthday_reminder/update-config.xml").Trim()
            Dim doc As New Xml.XmlDocument
            Dim x As Xml.XmlNode
            Dim attrs As Xml.XmlAttributeCollection
            doc.LoadXml(output)
            ' Attributes are read by position: the first on Components is the base URL, and on
            ' each Component the first is the file name and the second the size in bytes.
            Dim url As String = doc.SelectSingleNode("/Product/BirthdayReminder/Components").Attributes(0).Value
            For Each x In doc.SelectNodes("/Product/BirthdayReminder/Components/Component")
                attrs = x.Attributes
                SetLabel("Downloading " & attrs(0).Value)
                ' Any error here or during a download leaves the loop, so later components are
                ' skipped.
                InitProgress(attrs(1).Value)
                SetMySize("0 KB")
                DownloadFile(url & attrs(0).Value, GetComponentPath(attrs(0).Value))
            Next
        Catch ex As Exception
            MsgBox("Update Failed. Please check your internet connection and try again later. Error is:" & vbCrLf & ex.Message)
        End Try
        ' The main program is started whether the update succeeded or not.
        Try
            Diagnostics.Process.Start(IO.Path.Combine(Application.StartupPath, "Birthday Reminder.exe"))
        Catch ex As Exception
            MsgBox("Unable to start Birthday Reminder. Please start Birthday Reminder manually. Error is:" & vbCrLf & ex.Message)
        End Try
        ' This is set before Close is invoked on the UI thread, so FormClosing lets that close
        ' through.
        status = True
        Me.Invoke(New MethodInvoker(AddressOf Me.Close))
    End Sub

    Private Function GetComponentPath(ByVal name As String) As String
        Dim basePath As String = System.IO.Path.GetFullPath(Application.StartupPath)
        ' The trailing separator makes the prefix test exact; without it, a base of "C:\App" would
        ' also accept "C:\AppData\x".
        If Not basePath.EndsWith(IO.Path.DirectorySeparatorChar) Then
            basePath &= IO.Path.DirectorySeparatorChar
        End If
        Dim fullPath As String = System.IO.Path.GetFullPath(basePath & name)
        ' A name such as "..\x.dll" resolves outside the base folder, and the IOException ends the
        ' update loop.
        If Not fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase) Then
            Throw New System.IO.IOException("Invalid component path: " & name)
        End If
        Return fullPath
    End Function

    Private Sub SetLabel(ByVal [text] As [String])
        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If Me.Lab_Downloading.InvokeRequired Then
            Dim d As New SetLabelCallback(AddressOf SetLabel)
            Me.Invoke(d, New Object() {[text]})
        Else
            Me.Lab_Downloading.Text = [text]
        End If
    End Sub

    Private Sub SetProgress(ByVal value As Integer)
        If Me.UpdateProgress.InvokeRequired Then
            Dim d As New SetProgressCallback(AddressOf SetProgress)
            Me.Invoke(d, New Object() {value})
        Else
            ' Each chunk length is added, capped at the maximum, so a file larger than its listed
            ' size leaves the bar full.
            Me.UpdateProgress.Value = Math.Min(Me.UpdateProgress.Maximum, Me.UpdateProgress.Value + value)
        End If
    End Sub

    Private Sub InitProgress(ByVal value As Integer)
        If Me.UpdateProgress.InvokeRequired Then
            Dim d As New InitProgressCallback(AddressOf InitProgress)
            Me.Invoke(d, New Object() {value})
        Else
            Me.UpdateProgress.Maximum = value
            Me.UpdateProgress.Value = 0
        End If
    End Sub

    Private Sub SetMySize(ByVal value As String)
        If Me.Lab_Size.InvokeRequired Then
            Dim d As New SetSizeCallback(AddressOf SetMySize)
            Me.Invoke(d, New Object() {value})
        Else
            ' Integer division is used here, so a maximum of 20480 shows "of 20 KB".
            Me.Lab_Size.Text = value & " of " & CStr(Me.UpdateProgress.Maximum \ 1024) & " KB"
        End If
    End Sub

    Private Function DownloadFile(ByVal url As String, ByVal path As String) As Boolean
        Dim file As System.Net.HttpWebRequest
        file = Net.WebRequest.Create(url)
        With file
            .Method = "GET"
            .KeepAlive = False
            .Proxy = OnlineUtil.GetProxyDetails
        End With

        Dim filestream As System.Net.HttpWebResponse
        filestream = file.GetResponse

        Dim source As System.IO.Stream
        source = filestream.GetResponseStream

        ' The whole file is gathered in memory first, so a failed download throws before the
        ' target file is opened.
        Dim final As New System.IO.MemoryStream(10000)

        Dim buffer(10000) As Byte
        Dim len As Integer = 0
        Dim total As Integer = 0
        ' The first read comes before the loop, so each pass writes one chunk and then reads the
        ' next; the loop stops when Read returns 0.
        len = source.Read(buffer, 0, buffer.Length)
        total = len
        SetProgress(len)
        ' CInt rounds, so 1536 bytes shows as 2 KB.
        Me.SetMySize(CInt(total / 1024) & " KB")
        Do Until len <= 0
            final.Write(buffer, 0, len)

            len = source.Read(buffer, 0, buffer.Length)
            SetProgress(len)
            total += len
            Me.SetMySize(CInt(total / 1024) & " KB")
        Loop
        filestream.Close()

        Dim fil As New System.IO.FileInfo(path)
        Dim outfil As System.IO.FileStream = Nothing
        If Not fil.Exists Then
            If Not fil.Directory.Exists Then
                System.IO.Directory.CreateDirectory(fil.DirectoryName)
            End If
            outfil = fil.Create()
        Else
            outfil = fil.Open(System.IO.FileMode.Create, System.IO.FileAccess.Write)
        End If

        ' GetBuffer can be longer than the data, so only the first Length bytes are written.
        outfil.Write(final.GetBuffer, 0, final.Length)
        outfil.Close()
        Return True
    End Function
End Class
