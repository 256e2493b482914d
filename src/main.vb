Imports System.IO

Public Class main

    Private Sub main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' FreeFile supplies an unused file number for the FileOpen, Input, EOF and FileClose calls
        ' that follow.
        Dim fileNumber As Integer = FreeFile()
        Dim documentPath As String
        Dim listFile As String = "C:\Program Files\Wellness Profile 6.3\Temp\tmpAcroRd.txt"
        documentPath = ""
        FileOpen(fileNumber, listFile, OpenMode.Input)

        Try
            While Not EOF(fileNumber)
                ' Each Input call reads one delimited field, so every path in the list file is
                ' launched as its own process.
                Input(fileNumber, documentPath)
                acrobatReaderProcess.EnableRaisingEvents = False
                acrobatReaderProcess.StartInfo.FileName = documentPath
                acrobatReaderProcess.Start()
                My.Application.DoEvents()
            End While
        Catch ex As Exception
            ' Running past the end of the file is matched by its message text and ignored; any
            ' other error is shown.
            If ex.Message = "Input past end of file." Then
                documentPath = ""
            Else
                MsgBox(ex.ToString)
            End If
        End Try

        ' The file must be closed before Kill can delete it, and then the application ends.
        FileClose(fileNumber)
        Kill(listFile)
        Application.Exit()
    End Sub

    Private Sub Exit_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Exit_Button.Click
        Application.Exit()
    End Sub
End Class
