Imports System.ComponentModel


Namespace Power_Config_Advanced
Partial Friend Class frm_ZFCPortA_7_3
	Inherits Form
	Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
	Implements IInterlockNotPending
	Implements IInterlockNotMemorized
	Implements Iplst_AllInterlockTexts			'in order to accommodate frm_ZFCPortA_Mon
	Implements IpsModuleName
	Implements Ichk_AddConfigurationToParameters
	Implements ISendModuleConfiguration
	
	''' <summary>
	''' Passes this form with the sender, so the shared handler knows which form's control changed.
	''' </summary>
	Private _handler As EventHandler = Sub(sender As Object, e As EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)

	#Region "Form-wide variables"
	Dim bFormCompletelyLoaded As Boolean = False ' Will be set true when Form has completed loading. Then values load events will try to change things on form.

	Dim bFormClickedForTheFirstTime As Boolean = False
	
	
	
	
	Dim cdMinModuleAnalogPowerPos2_75V As Double = 2.55 'PLEASE KEEP THESE TWO SEPARATE. ARE USED IN SEVERAL MODILES, ARE LIKELY TO CHANGE INDEPENDENTLY.
	''' <summary>
	''' Starts as a copy of the digital 5.0 V constant (4.8), but as a field it can change on its
	''' own without touching the digital threshold.
	''' </summary>
	Dim cdMinModuleAnalogPowerPos5_0V As Double = cdMinModuleDigitalPowerPos5_0V  ' PLEASE KEEP THESE SEPARATE. ARE USED IN SEVERAL MODILES, ARE LIKELY TO CHANGE INDEPENDENTLY.
	Dim cdMinModuleAnalogPowerPos15_0V As Double = 14.7 'PLEASE KEEP THESE SEPARATE. ARE USED IN SEVERAL MODILES, ARE LIKELY TO CHANGE INDEPENDENTLY.
	Dim cdMinModuleAnalogPowerNeg15_0V As Double = -15.3 'PLEASE KEEP THESE SEPARATE. ARE USED IN SEVERAL MODILES, ARE LIKELY TO CHANGE INDEPENDENTLY.
	
	#End Region 'Form-wide variables

	Public Sub New()
		InitializeComponent()
	End Sub

	<DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			' components is Nothing when the designer created no components.
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			' Runs in Finally so the base form is disposed even if components.Dispose throws.
			MyBase.Dispose(disposing)
		End Try
	End Sub
		
End Class
End Namespace
