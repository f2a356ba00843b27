' Handles any exception nothing else caught: it closes a pending export writer, writes the
' exception text to a temporary file under the user's Documents folder, copies it to a log named
' after the UTC second count, then warns the user and ends the application.
Imports System.Runtime.InteropServices
Imports System.IO.Ports
Imports System.Management
Imports System.Runtime.CompilerServices
Imports System.IO
Imports System.Text

Namespace My
    Partial Friend Class MyApplication
        Private Sub MyApplication_UnhandledException(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            'EVENTUALE CREAZIONE DI UN FILE DI ERRORE
            If PC_Esporta_BinaryWriter Is Nothing = False Then
                PC_Esporta_BinaryWriter.Close()
                PC_Esporta_Stream.Close()
                PC_Esporta_Stream.Dispose()
                PC_Esporta_BinaryWriter = Nothing
            End If
            Dim PATH_FILE As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) + "\Quanotix\Multi Protocol Interface"
            'Pulisce e prepara il file
            If IO.File.Exists(PATH_FILE & "\EXPORT.tmp") Then IO.File.Delete(PATH_FILE & "\EXPORT.tmp")
            PC_Esporta_Stream = IO.File.Open(PATH_FILE & "\EXPORT.tmp", FileMode.Create, FileAccess.Write, FileShare.Write)
            PC_Esporta_BinaryWriter = New BinaryWriter(PC_Esporta_Stream)
            Dim dati_msg As String = ""
            dati_msg = e.Exception.ToString
            ' ASCII encoding yields one byte per character, so the string length equals the byte
            ' count written.
            PC_Esporta_BinaryWriter.BaseStream.Write(System.Text.Encoding.ASCII.GetBytes(dati_msg), 0, dati_msg.Length)
            PC_Esporta_BinaryWriter.Flush()
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'CHIUSURA FILE
            If PC_Esporta_BinaryWriter Is Nothing = False Then
                PC_Esporta_BinaryWriter.Close()
                PC_Esporta_Stream.Close()
                PC_Esporta_Stream.Dispose()
                PC_Esporta_BinaryWriter = Nothing
            End If
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'predispone all'export
            FileToDownload = "ERR_" + "UTC_" + CInt(DateTime.UtcNow.Subtract(New Date(1970, 1, 1, 0, 0, 0)).TotalSeconds).ToString.Replace(" ", "") + ".log"
            'entra in export se esiste un file
            If IO.File.Exists(PATH_FILE & "\EXPORT.tmp") Then
                ' The target name has no folder, so the log lands in the current working
                ' directory, overwriting any file of the same name.
                File.Copy(PATH_FILE & "\EXPORT.tmp", FileToDownload, True)
                'effettua la cancellazione del file dopo la copia
                File.Delete(PATH_FILE & "\EXPORT.tmp")
            End If
            ' The first 21 characters of both localized strings are dropped before they are shown
            ' as text and caption.
            MessageBox.Show(STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(246).Remove(0, 21), STRING_Map_SISTEMA(STRING_Lingua_CONFIG)(247).Remove(0, 21), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.ExitApplication = True
        End Sub
    End Class
End Namespace
