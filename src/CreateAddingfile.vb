' Asks the user for an .eds path, writes a new file there from the first two EDSformat entries,
' and records its bare file name.
Option Compare Text

Imports System.Math
Imports System.IO

Public Module CreateAddingfile

    Public NewFileName As String = ""

    Public Sub NewEdsFile()

        Dim dialog = New SaveFileDialog
        dialog.InitialDirectory = System.Environment.CurrentDirectory
        dialog.Filter = "File config (*.eds)|*.eds"

        If dialog.ShowDialog(My.Forms.Form1) = DialogResult.OK Then

            Dim name() As String = Split(dialog.FileName, "\")
            ' Keeps only the text after the last backslash, so "C:\cfg\a.eds" gives "a.eds".
            NewFileName = name(name.Length - 1)

            Dim Path As String
            Path = dialog.FileName

            Try
                ' The old file is removed first because both writes below append; any delete error
                ' is ignored.
                System.IO.File.Delete(Path)
            Catch
            End Try

            My.Computer.FileSystem.WriteAllText(Path, EDSformat(0), True)
            My.Computer.FileSystem.WriteAllText(Path, EDSformat(1), True)

            MessageBox.Show("File saved!", "Informazione", MessageBoxButtons.OK, MessageBoxIcon.None)
        End If

    End Sub

End Module
