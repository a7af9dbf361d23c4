' Holds the state fields and constructor for one part of a partial Windows Forms user control; the
' flag starts False and both parent numbers start at -1.
Imports NationalInstruments.NI4882


Namespace Power_Config_Advanced
Partial Public Class uc_MFUPSUData
    Inherits System.Windows.Forms.UserControl


#Region "Global Variables"

    ' ------------------------------------------------------------------------------------------------
    ' Global Variables
    ' ------------------------------------------------------------------------------------------------
    Private bParentFormCompletelyLoaded As Boolean = False
    Private iParentUSINr As Integer = -1
    Private iParentModuleNr As Integer = -1
#End Region

#Region "Load UserControl"

    ''' <summary>
    ''' InitializeComponent builds the designer-created child controls, so it must run before any
    ''' code touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

End Class


End Namespace
