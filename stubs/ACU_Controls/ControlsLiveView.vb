' Stand-in for ControlsLiveView of the ACU_Controls library (the maker's control library, not served by any
' registry): the frame colours a control shows in live view. src/ sets piControlFrameColorForLiveView to
' eControlFrameColor.Black, or to 1 (active, green) and 2 (inactive, red) from the module's answers.
Namespace ACU_Controls

    ''' <summary>
    ''' The frame colours of the controls in live view.
    ''' </summary>
    Public Class ControlsLiveView

        Public Enum eControlFrameColor
            Black = 0
            Green = 1
            Red = 2
        End Enum

        ''' <summary>The colour of a frame colour number; an unknown number draws black.</summary>
        Public Shared Function f_cFrameColor(ByVal iControlFrameColor As Integer) As Color
            Select Case iControlFrameColor
                Case eControlFrameColor.Green : Return Color.LimeGreen
                Case eControlFrameColor.Red : Return Color.Red
                Case Else : Return Color.Black
            End Select
        End Function

    End Class

End Namespace
