' Maps register kinds and numeric type codes to XDD values, writes a new .xdd file from the four
' XDDformat parts in order, and reads default values from ParameterLibrary.CAN_OBJECTS by hex
' index and subindex.
Imports System.IO

Partial Module CreateAddingfile

    ''' <summary>
    ''' "Hold" and "Coil" give "rw" and "Input" gives "ro". The match is case-sensitive, so any
    ''' other string, such as "hold", gives an empty string.
    ''' </summary>
    Public Function AccessType(ByVal Type As String)
        Dim c As String = ""
        If Type = "Hold" Then
            c = "rw"
        ElseIf Type = "Input" Then
            c = "ro"
        ElseIf Type = "Coil" Then
            c = "rw"
        End If
        Return c
    End Function

    Public Sub NewXddFile()

        Dim FSalva As New SaveFileDialog()
        FSalva.InitialDirectory = Environment.CurrentDirectory
        FSalva.Filter = "File config (*.xdd)|*.xdd"
        If FSalva.ShowDialog(Form1) = DialogResult.OK Then
            Dim SelectedFileName = FSalva.FileName
            Dim filepath As String = FSalva.FileName
            Try
                ' The old file is removed first because the writes below append. Any failure to
                ' delete, such as a missing file, is ignored.
                File.Delete(filepath)
            Catch
            End Try
            ' The parts are appended in index order 0 to 3, so the file's layout depends on this
            ' order.
            My.Computer.FileSystem.WriteAllText(filepath, XDDformat(0), True)
            My.Computer.FileSystem.WriteAllText(filepath, XDDformat(1), True)
            My.Computer.FileSystem.WriteAllText(filepath, XDDformat(2), True)
            My.Computer.FileSystem.WriteAllText(filepath, XDDformat(3), True)
            MessageBox.Show("File saved!", "Informazione")
        End If

    End Sub
    ''' <summary>
    ''' Codes 0 to 6 map to 2, 5, 3, 6, 4, 7 and 8, so code 1 gives 5. Any other code gives 0.
    ''' </summary>
    Public Function DatatypeColl(ByVal type As Integer)
        Dim res As Integer = 0
        If type = 0 Then
            res = 2
        ElseIf type = 1 Then
            res = 5
        ElseIf type = 2 Then
            res = 3
        ElseIf type = 3 Then
            res = 6
        ElseIf type = 4 Then
            res = 4
        ElseIf type = 5 Then
            res = 7
        ElseIf type = 6 Then
            res = 8
        End If
        Return res

    End Function

    ''' <summary>
    ''' The XDD default of the table entry with that hex index and subindex, read from Val by its type.
    ''' </summary>
    Public Function ValTypeSelect(ByVal Index As String, ByVal SubIndex As String, ByVal Type As Integer)
        For Each Obj In ParameterLibrary.CAN_OBJECTS
            ' Hex gives uppercase digits with no leading zeros, so Index must be written like
            ' "1A". An Index of "1a" or "01A" never matches. SubIndex is parsed as hex, so "0A"
            ' gives 10, and invalid hex throws.
            If Hex(Obj.Index) = Index And Obj.SubIndex = Convert.ToInt32(SubIndex, 16) Then
                Select Case Type
                    Case 0
                        Return Obj.Val.SBytev0
                    Case 1
                        Return Obj.Val.Bytev0
                    Case 2
                        Return Obj.Val.Shortv
                    Case 3
                        Return Obj.Val.UShortv
                    Case 4
                        Return Obj.Val.Intv
                    Case 5
                        Return Obj.Val.UIntv
                    Case 6
                        Return Obj.Val.Floatv
                End Select
            End If
        Next
        ' This is reached when no entry matches, or when Type is outside 0 to 6.
        Return 0
    End Function

End Module
