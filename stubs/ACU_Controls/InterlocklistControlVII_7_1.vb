' Stand-in for ACU_Controls.InterlocklistControlVII_7_1 of the maker's control library (not served by any registry):
' written from how src/ uses it. The interlock list of the 7.1 and later modules; the list itself is in
' InterlocklistControlBase. Its own part: the digital filter of each interlock and the refresh of one entry's boxes.
Namespace ACU_Controls

    ''' <summary>The 7.1 interlock list, with a digital filter setting for each interlock.</summary>
    Public Class InterlocklistControlVII_7_1
        Inherits InterlocklistControlBase

        ''' <summary>Interlock types the designer files start the working properties with.</summary>
        Public Enum InterlockType
            e_LogicalInterlock = 0
        End Enum

        ''' <summary>Interlock types of the interlock definitions the designer files start the working properties with.</summary>
        Public Enum InterlocklistControlVII_Type
            MIB_FC_IO_INTLK_DEFS = 0
        End Enum

        ''' <summary>Whether the module has digital filters at all: then each interlock's filter box shows.</summary>
        Public Property pbThisModuleHasDigitalFilters As Boolean
            Get
                Return chk_DigitalFilter.Visible
            End Get
            Set(value As Boolean)
                chk_DigitalFilter.Visible = value
            End Set
        End Property

        Public Property pbInterlockSupportsDigitalFilter As Boolean
            Get
                Return oStaged.bSupportsDigitalFilter
            End Get
            Set(value As Boolean)
                oStaged.bSupportsDigitalFilter = value
            End Set
        End Property

        Public Property pbInterlockDigitalFilterIsEnabled As Boolean
            Get
                Return oStaged.bDigitalFilterIsEnabled
            End Get
            Set(value As Boolean)
                oStaged.bDigitalFilterIsEnabled = value
            End Set
        End Property

        ''' <summary>Shows the entry of this bit again in its row and, when the user has it selected, in its boxes.</summary>
        Public Sub RefreshInterlockBitDataInAssociatedUserBoxes(ByVal iInterlockBit As Integer)
            RefreshEntryView(iInterlockBit)
        End Sub

    End Class

End Namespace
