' Keeps a folder of JPEG greetings under the startup directory: lists them with thumbnails,
' previews the selected one, copies new files in and deletes files. InitForm rebuilds both lists
' from disk, keying each item and thumbnail by the file's full path, which the preview and delete
' handlers read back. Each image is decoded from an in-memory copy of the file, so the file is not
' held open.
Imports System.IO

Public Class frmGreetingManager

    Private Sub frmGreetingManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitForm()
    End Sub


    Private Sub InitForm()

        ' Clearing both lists first lets InitForm run again after an add without duplicating
        ' entries.
        List_GreetingList.Items.Clear()
        List_Img.Images.Clear()

        Dim mydir As New DirectoryInfo(Application.StartupPath & "\greetings")
        Dim myFiles() As FileInfo = mydir.GetFiles("*.jpg")
        Dim sFile As FileInfo
        For Each sFile In myFiles
            Dim fs As New FileStream(sFile.FullName, FileMode.Open, FileAccess.Read)
            Dim br As New BinaryReader(fs)
            ' Reading all bytes into a MemoryStream and closing the reader releases the file,
            ' while the image keeps the memory stream.
            Dim ms As New MemoryStream(br.ReadBytes(CInt(fs.Length)))
            br.Close()
            Dim tmpImg As Image = Image.FromStream(ms)
            List_Img.Images.Add(sFile.FullName, tmpImg)
            ' Key and image key are both the full path, linking the item to its thumbnail; only
            ' the file name is shown.
            List_GreetingList.Items.Add(sFile.FullName, sFile.Name, sFile.FullName)
        Next
        mydir = Nothing
        myFiles = Nothing

    End Sub

    Private Sub List_GreetingList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List_GreetingList.SelectedIndexChanged
        If List_GreetingList.SelectedItems.Count > 0 Then
            Dim ImgPath As String = List_GreetingList.SelectedItems.Item(0).ImageKey
            ' The old preview is disposed before being replaced so its memory is freed.
            If Img_Preview.Image IsNot Nothing Then Img_Preview.Image.Dispose()
            Img_Preview.Image = Nothing
            ' The full-size image is reloaded from disk rather than using the list thumbnail.
            Dim fs As New FileStream(ImgPath, FileMode.Open, FileAccess.Read)
            Dim br As New BinaryReader(fs)
            Dim ms As New MemoryStream(br.ReadBytes(CInt(fs.Length)))
            br.Close()
            Dim tmpImg As Image = Image.FromStream(ms)
            Img_Preview.Image = tmpImg
        End If
    End Sub


    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        frmController.UnloadForm(Me)
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' The list entries are removed before File.Delete, so a failed delete leaves the file on
        ' disk but out of the list until InitForm runs again.
        On Error GoTo err
        If List_GreetingList.SelectedItems.Count > 0 Then
            If MsgBox("Do you want to delete this Greeting?", MsgBoxStyle.YesNo, "Delete greeting") = MsgBoxResult.Yes Then
                Dim ImgPath As String = List_GreetingList.SelectedItems.Item(0).ImageKey
                List_Img.Images.RemoveByKey(ImgPath)
                List_GreetingList.Items.RemoveByKey(ImgPath)
                Img_Preview.Image.Dispose()
                Img_Preview.Image = Nothing
                System.IO.File.Delete(ImgPath)
            End If
        End If
        Exit Sub
err:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error")
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' Any failure while adding is shown in a message box.
        On Error GoTo err
        OpenFile.Title = "Select the photo..."
        OpenFile.FileName = ""
        OpenFile.ShowDialog()
        ' FileName was cleared before the dialog, so an empty value means the user cancelled.
        If OpenFile.FileName <> "" Then
            Dim fInfo As New FileInfo(OpenFile.FileName)
            ' Fails if a greeting with the same file name already exists.
            fInfo.CopyTo(Application.StartupPath & "\greetings\" & fInfo.Name)
            ' The whole folder is reloaded so the copied file appears with its thumbnail.
            InitForm()
        End If
        Exit Sub
err:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error")
    End Sub


    Private Sub cmdBuyNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuyNew.Click
        Try
            ' Any failure to start the process is ignored silently.
            System.Diagnostics.Process.Start("http://www.welnerio.example/birthday_reminder")
        Catch ex As Exception
        End Try
    End Sub
End Class
