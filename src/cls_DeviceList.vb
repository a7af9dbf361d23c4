Imports System


Namespace Power_Config_Advanced
Class cls_DeviceList
    Friend sType As String
    Friend iEndOfStringCharacter As Integer
    Friend bTerminateReadOnEndOfString As Boolean                   'Stop At End Of String ---> TRUE   else Stop On Eoi Or Terminator ----> False
    Friend sInitCmd As String                                       'Initialization Command
    Friend sReadIDCmd As String                                     'Read ID Command
    Friend sReadDataCmd As String

    ''' <summary>
    ''' Fields keep their defaults here: the strings stay Nothing, the character code 0, and the
    ''' flag False, so reads stop on EOI or terminator.
    ''' </summary>
    Friend Sub New()                                                'Empty Class Constructor
    End Sub

    ''' <summary>
    ''' Stores each argument exactly as given; nothing is checked or trimmed.
    ''' </summary>
    Friend Sub New(ByVal sType As String, ByVal iEndOfStringCharacter As Integer, ByVal bTerminateReadOnEndOfString As Boolean, ByVal sInitCmd As String, ByVal sReadIDCmd As String, ByVal sReadDataCmd As String)
        Me.sType = sType
        Me.iEndOfStringCharacter = iEndOfStringCharacter
        Me.bTerminateReadOnEndOfString = bTerminateReadOnEndOfString
        Me.sInitCmd = sInitCmd
        Me.sReadIDCmd = sReadIDCmd
        Me.sReadDataCmd = sReadDataCmd
    End Sub

End Class
End Namespace
