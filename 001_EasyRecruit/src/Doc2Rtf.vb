Public Class Doc2Rtf

#Region " Member Variables "

    Private sInputFile As String
    Private sOutputFile As String
    Private word_server As Word.Application

#End Region

#Region " Public Functions "

    Public Function StartConvert() As Boolean

        Try
            StartConvert = False

            word_server = New Word.Application 'Start MS Word

            ' DoEvents lets the wait cursor appear before the blocking Word calls begin.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            System.Windows.Forms.Application.DoEvents()

            'set the documents directory
            word_server.ChangeFileOpenDirectory(System.IO.Path.GetDirectoryName(sInputFile))

            'open the current document from which you need to convert
            word_server.Documents.Open(System.IO.Path.GetFileName(sInputFile))


            ' Only the file name of sOutputFile is used below, so the RTF is written into the ERIR
            ' folder under the temp path, whatever directory sOutputFile names.
            word_server.ChangeFileOpenDirectory(System.IO.Path.GetTempPath & "ERIR")


            'save & close the document again
            word_server.ActiveDocument.SaveAs(System.IO.Path.GetFileName(sOutputFile.Replace("\", System.IO.Path.DirectorySeparatorChar)), Word.WdSaveFormat.wdFormatRTF)
            ' False closes without saving again, so Word does not prompt.
            word_server.ActiveDocument.Close(False)

            System.Windows.Forms.Cursor.Current = Cursors.Default

            StartConvert = True 'success
        Catch ex As Exception

            ' Err reflects the exception caught here, so its number and description describe this
            ' failure.
            MsgBox("Error" & Str(Err.Number) & " opening Word." & ControlChars.CrLf & Err.Description)
            StartConvert = False
            System.Windows.Forms.Cursor.Current = Cursors.Default
        Finally
            'clean up MS Word OK from here
            If word_server IsNot Nothing Then
                word_server.Quit()
                word_server = Nothing
            End If

        End Try

    End Function

#End Region

#Region " Public Functions "
    Public Function ConvertFile(ByVal eSourceFile As String, _
    ByVal eDestinationFile As String) As Boolean
        Try


            ConvertFile = False
            sInputFile = eSourceFile
            sOutputFile = eDestinationFile
            ' The paths are stored in fields because StartConvert takes no arguments.
            ConvertFile = StartConvert()
        Catch ex As Exception
            ConvertFile = False

        End Try

    End Function

    Public Function StartConvert1()
        Application.DoEvents()

        ' call to initialize Word
        On Error GoTo errh
        ' This error handler covers only starting Word; errh is reached only if Word cannot be
        ' created.
        Dim WordApp As New Word.Application
        ' clear trapping
        On Error GoTo 0

        Dim InputFile As String
        InputFile = sInputFile
        Dim InputDir As String, FileSpec As String
        Dim Pos As Integer

        ' get components of input file name and
        ' define where to reopen the file
        Pos = InStrRev(InputFile, "\")
        InputDir = Left$(InputFile, Pos)
        InputFile = Mid$(InputFile, Pos + 1)

        Dim OutputFile As String, OutputDir As String
        Dim iFormat As Integer

        OutputFile = sOutputFile

        ' get components of output file name and
        ' define where to save the file
        Pos = InStrRev(OutputFile, "\")
        OutputDir = Left$(OutputFile, Pos)
        OutputFile = Mid$(OutputFile, Pos + 1)

        ' determine output format and adjust name if needed
        Pos = InStrRev(OutputFile, ".")
        Dim Suffix As String
        ' With no dot, Pos is 0 and the whole lower-cased name becomes the suffix, which falls to
        ' Case Else.
        Suffix = LCase$(Mid$(OutputFile, Pos + 1))
        Select Case Suffix
            Case "txt" 'text file
                iFormat = Word.WdSaveFormat.wdFormatText
            Case "rtf" ' Rich Text Format
                iFormat = Word.WdSaveFormat.wdFormatRTF

            Case Else
                MsgBox("Unknown file extension")
                WordApp.Quit()
                ' Unknown suffixes return here with nothing saved.
                Exit Function
        End Select

        ' open the source file, reposition to output
        ' directory, and save the file
        With WordApp
            .ChangeFileOpenDirectory(InputDir)
            .Documents.Open(InputFile)
            InputFile = .ActiveDocument.Name
            .ChangeFileOpenDirectory(OutputDir)
            .ActiveDocument.SaveAs(OutputFile, iFormat)
            iFormat = .ActiveDocument.SaveFormat
            OutputFile = .ActiveDocument.Name
            .ActiveDocument.Close()
        End With
        WordApp.Quit()

        ' report success
        MsgBox("Ok")
        Exit Function

errh:
        ' report error
        MsgBox("Error")
    End Function

#End Region

End Class
