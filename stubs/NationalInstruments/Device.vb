' Stand-in for NationalInstruments.NI4882 (the NI-488.2 GPIB driver library; not served by any registry): a plain
' device. It lets the program's GPIB code run, records what is sent to the instruments, and answers ReadString only
' with what the run hands it: PCA_GPIB_ANSWERS names a text file whose lines are the answers, taken one per
' ReadString in order; PCA_GPIB_LOG names the file that gets one line per command sent. Without an answer ReadString
' fails as the driver does on a timeout.
Imports System.IO

Namespace NationalInstruments.NI4882

    ''' <summary>A GPIB instrument on board BoardNumber at PrimaryAddress.</summary>
    Public Class Device
        Implements IDisposable

        Private Shared ReadOnly objLock As New Object
        Private Shared qAnswers As Queue(Of String)

        Private ReadOnly iBoardNumber As Integer

        Public Property PrimaryAddress As Byte
        Public Property EndOfStringCharacter As Byte
        Public Property TerminateReadOnEndOfString As Boolean

        Public Sub New(ByVal boardNumber As Integer, ByVal primaryAddress As Byte)
            iBoardNumber = boardNumber
            Me.PrimaryAddress = primaryAddress
        End Sub

        Public Sub Write(ByVal data As String)
            Record("WRITE " & data)
        End Sub

        ''' <summary>The next line of the PCA_GPIB_ANSWERS file.</summary>
        Public Function ReadString() As String
            SyncLock objLock
                If qAnswers Is Nothing Then
                    Dim sAnswersFile As String = Environment.GetEnvironmentVariable("PCA_GPIB_ANSWERS")
                    qAnswers = New Queue(Of String)
                    If Not String.IsNullOrEmpty(sAnswersFile) AndAlso File.Exists(sAnswersFile) Then
                        For Each sLine As String In File.ReadAllLines(sAnswersFile)
                            qAnswers.Enqueue(sLine)
                        Next
                    End If
                End If
                If qAnswers.Count = 0 Then
                    Throw New TimeoutException("GPIB " & iBoardNumber & ":" & PrimaryAddress & ": no answer (PCA_GPIB_ANSWERS holds none).")
                End If
                Dim sAnswer As String = qAnswers.Dequeue()
                Record("READ " & sAnswer)
                Return sAnswer
            End SyncLock
        End Function

        Public Sub Clear()
            Record("CLEAR")
        End Sub

        Public Sub GoToLocal()
            Record("GOTOLOCAL")
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        ''' <summary>One line "board:address what" in the PCA_GPIB_LOG file.</summary>
        Private Sub Record(ByVal sWhat As String)
            Dim sLogFile As String = Environment.GetEnvironmentVariable("PCA_GPIB_LOG")
            If String.IsNullOrEmpty(sLogFile) Then Return
            SyncLock objLock
                File.AppendAllText(sLogFile, iBoardNumber & ":" & PrimaryAddress & " " & sWhat & Environment.NewLine)
            End SyncLock
        End Sub

    End Class

End Namespace
