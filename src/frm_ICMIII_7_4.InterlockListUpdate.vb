Namespace Power_Config_Advanced
Partial Class frm_ICMIII_7_4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the five comparator labels through one shared control. Channel n uses bit index
    ''' 2*(n-1), so CH1 to CH5 read 0, 2, 4, 6 and 8, and odd indices are skipped. The control is
    ''' left at index 8 afterwards.
    ''' </summary>
    Private Sub InterlocklistUpdate() Handles InterlocklistControl.UpdateInterlockList
        ' Set the index before each read, and copy psInterlockTFTDisplayedName to its label before
        ' the next index is set, because all five channels read that same property.
        InterlocklistControl.piInterlockBitIndex = 0
        'Read the interlock data besed on the piInterlockBitIndex
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        'Assign the texts from the symbols to the variable and XML 
        lbl_ComparatorNameCH1.Text = InterlocklistControl.psInterlockTFTDisplayedName

        InterlocklistControl.piInterlockBitIndex = 2
        'Read the interlock data besed on the piInterlockBitIndex
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        'Assign the texts from the symbols to the variable and XML 
        lbl_ComparatorNameCH2.Text = InterlocklistControl.psInterlockTFTDisplayedName

        InterlocklistControl.piInterlockBitIndex = 4
        'Read the interlock data besed on the piInterlockBitIndex
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        'Assign the texts from the symbols to the variable and XML 
        lbl_ComparatorNameCH3.Text = InterlocklistControl.psInterlockTFTDisplayedName

        InterlocklistControl.piInterlockBitIndex = 6
        'Read the interlock data besed on the piInterlockBitIndex
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        'Assign the texts from the symbols to the variable and XML 
        lbl_ComparatorNameCH4.Text = InterlocklistControl.psInterlockTFTDisplayedName

        InterlocklistControl.piInterlockBitIndex = 8
        'Read the interlock data besed on the piInterlockBitIndex
        InterlocklistControl.ReadInterlockDataFromInterlockList(-1)
        'Assign the texts from the symbols to the variable and XML 
        lbl_ComparatorNameCH5.Text = InterlocklistControl.psInterlockTFTDisplayedName
    End Sub

End Class
End Namespace
