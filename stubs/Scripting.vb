' Stand-in for the Scripting runtime (scrrun.dll): the FileSystemObject that CreateObject makes by
' its ProgId, and the TextStream it opens. Only the members this program calls, on real files.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Global.Scripting

    Public Enum IOMode
        ForReading = 1
        ForWriting = 2
        ForAppending = 8
    End Enum

    <ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject

        Public Function FileExists(ByVal FileSpec As String) As Boolean
            Return File.Exists(FileSpec)
        End Function

        Public Sub CopyFile(ByVal Source As String, ByVal Destination As String, Optional ByVal OverWriteFiles As Boolean = True)
            File.Copy(Source, Destination, OverWriteFiles)
        End Sub

        ''' <summary>
        ''' Force is ignored here, so a read-only file is not forced away as it is in the Scripting
        ''' runtime, where Force set to True deletes read-only files.
        ''' </summary>
        Public Sub DeleteFile(ByVal FileSpec As String, Optional ByVal Force As Boolean = False)
            If Not File.Exists(FileSpec) Then Throw New FileNotFoundException("File not found", FileSpec)
            File.Delete(FileSpec)
        End Sub

        ''' <summary>
        ''' The Unicode argument is ignored; the returned stream always writes with the StreamWriter
        ''' default encoding, while the Scripting runtime writes a Unicode file when Unicode is
        ''' True.
        ''' </summary>
        Public Function CreateTextFile(ByVal FileName As String, Optional ByVal Overwrite As Boolean = True, Optional ByVal Unicode As Boolean = False) As TextStream
            Return New TextStream(New FileStream(FileName, If(Overwrite, FileMode.Create, FileMode.CreateNew), FileAccess.Write), Nothing)
        End Function

        ''' <summary>
        ''' Format is ignored here, so every file is read and written with the StreamWriter and
        ''' StreamReader default encoding rather than chosen as Unicode or ASCII by Format.
        ''' </summary>
        Public Function OpenTextFile(ByVal FileName As String, Optional ByVal IOMode As IOMode = IOMode.ForReading, Optional ByVal Create As Boolean = False, Optional ByVal Format As Integer = 0) As TextStream
            If Not Create AndAlso Not File.Exists(FileName) Then Throw New FileNotFoundException("File not found", FileName)
            Select Case IOMode
                Case IOMode.ForWriting
                    Return New TextStream(New FileStream(FileName, FileMode.Create, FileAccess.Write), Nothing)
                Case IOMode.ForAppending
                    Return New TextStream(New FileStream(FileName, FileMode.Append, FileAccess.Write), Nothing)
                Case Else
                    Return New TextStream(Stream.Null, New StreamReader(New FileStream(FileName, FileMode.OpenOrCreate, FileAccess.Read)))
            End Select
        End Function

    End Class

    ''' <summary>
    ''' A text file open for writing or for reading. It is a StreamWriter, so it can be handed to
    ''' the program's writers that take one.
    ''' </summary>
    Public Class TextStream
        Inherits StreamWriter

        Private ReadOnly mReader As StreamReader

        Friend Sub New(ByVal output As Stream, ByVal reader As StreamReader)
            MyBase.New(output)
            mReader = reader
        End Sub

        Public ReadOnly Property AtEndOfStream() As Boolean
            Get
                Return mReader Is Nothing OrElse mReader.Peek() < 0
            End Get
        End Property

        Public Function ReadLine() As String
            If AtEndOfStream Then Throw New EndOfStreamException("Input past end of file")
            Return mReader.ReadLine()
        End Function

        Public Sub WriteBlankLines(ByVal Lines As Integer)
            For i As Integer = 1 To Lines
                WriteLine()
            Next
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso mReader IsNot Nothing Then mReader.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
