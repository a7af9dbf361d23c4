' Declares the fields of a designer-built Windows Forms form that implements
' ISendModuleConfiguration and Ichk_AddConfigurationToParameters: its tab pages, labels,
' PictureBox, timer and custom ACU_Controls blocks. It also holds per-instance numbers for
' supply-rail voltages, temperatures and a real-time clock value. Each rail and temperature field
' has a matching Min and Max constant, for example 3.1 to 3.5 for the 3.3 V rail. The DAC gain and
' offset have bounds here but no value fields.
Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_MFU_SE_7_5
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from anywhere in the assembly. WithEvents lets methods
    ''' of this class subscribe with Handles clauses. Assigning a new object to one of these fields
    ''' moves those handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents MuxControl1 As ACU_Controls.MuxControl
    ''' <summary>
    ''' A WinForms Timer raises Tick on the UI thread, so its handlers can update these labels
    ''' directly without Invoke.
    ''' </summary>
    Friend WithEvents TimerXXXms As System.Windows.Forms.Timer
    Friend WithEvents TabPSUData As System.Windows.Forms.TabPage
    Friend WithEvents TabControllerConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents lbl_V5V6ComparatorOutput1 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    ''' <summary>
    ''' V5V6ComparatorControl and ERLControl share the ComparatorControl type but are separate
    ''' instances, so each one keeps its own settings.
    ''' </summary>
    Friend WithEvents V5V6ComparatorControl As ACU_Controls.ComparatorControl
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents ERLControl As ACU_Controls.ComparatorControl
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchInput1_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchOutput_2 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    ''' <summary>
    ''' mmc_Adder, muxc_Adder1Summand1, muxc_Adder1Summand2 and lbl_AdderSum share the Adder prefix,
    ''' but nothing in these declarations links them. Any data flow between them must be set up in
    ''' code, not by naming.
    ''' </summary>
    Friend WithEvents mmc_Adder As ACU_Controls.MinMaxControl
    Friend WithEvents lbl_JunctionDeltaC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_JunctionDeltaC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_DegaussingComparatorOutput1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lbl_RemoteSetValue As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    ''' <summary>
    ''' SlopeLimiterControl_C1 and both PI controller fields use the _7_1 control types, while the
    ''' form itself is named _7_5.
    ''' </summary>
    Friend WithEvents SlopeLimiterControl_C1 As ACU_Controls.SlopeLimiterControl_7_1
    Friend WithEvents PiControllerControl1 As ACU_Controls.PIControllerControl_7_1
    Friend WithEvents PiControllerControl2 As ACU_Controls.PIControllerControl_7_1
    Friend WithEvents MuxControlActualValue1 As ACU_Controls.MuxControl
    Friend WithEvents muxc_Adder1Summand2 As ACU_Controls.MuxControl
    Friend WithEvents muxc_Adder1Summand1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlActualValue2 As ACU_Controls.MuxControl
    Friend WithEvents UStaticValueControl As ACU_Controls.ValueControl
    Friend WithEvents DifferenceMultiplierControl2 As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents MuxControlSetValue1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlSetValue2 As ACU_Controls.MuxControl
    Friend WithEvents DifferenceMultiplierControl1 As ACU_Controls.DifferenceMultiplierControl
    ''' <summary>
    ''' TabControl is both this field's name and its type's name. Inside the class, the bare name
    ''' TabControl refers to the field. Write System.Windows.Forms.TabControl to mean the type.
    ''' </summary>
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabInternalScope As System.Windows.Forms.TabPage
    Friend WithEvents TabEnvironmentData As System.Windows.Forms.TabPage
    Friend WithEvents TabLogBook As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_ModuleDigitalPowerPos1_2V As System.Windows.Forms.Label
    Friend WithEvents lbl_EnvironmentTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents ModulePowerPad1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos2_5V As System.Windows.Forms.Label
    Friend WithEvents lbl_RegulatorTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos3_3V As System.Windows.Forms.Label
    Friend WithEvents lbl_DCDCConverterTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerNeg12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos5_0V As System.Windows.Forms.Label
    Friend WithEvents ModulePowerPad2 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchFiringSignalC1_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchFiringSignalC2_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchFiringSignalC1_1 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchFiringSignalCx As System.Windows.Forms.Label
    Friend WithEvents lbl_DegaussingComparatorOutput2 As System.Windows.Forms.Label
    Friend WithEvents lbl_DegaussingComparatorOutput3 As System.Windows.Forms.Label
    Friend WithEvents lbl_DegaussingComparatorOutput4 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lbl_DegaussingComparatorOutput5 As System.Windows.Forms.Label
    Friend WithEvents lbl_DegaussingComparatorOutput6 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    ''' <summary>
    ''' The C1 and C2 label pairs here mirror the pairs of PI controllers, difference multipliers
    ''' and set- and actual-value muxes declared above.
    ''' </summary>
    Friend WithEvents lbl_UstatCompOut_PWMDrive_C2 As System.Windows.Forms.Label
    Friend WithEvents lbl_UstatCompOut_PWMDrive_C1 As System.Windows.Forms.Label
    Friend WithEvents lbl_DifferenceC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_DifferenceC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_AdderSum As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchFireingSignalPreMux As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchAdderSummand1Mux As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchV5V6 As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchFiringSignal As System.Windows.Forms.Label
    Friend WithEvents lbl_LocalSetValue_3 As System.Windows.Forms.Label

#Region "Declarations"

#Region "Editable by programmer"
    'Editable

    Private dateMFURealtimeClock As DateTime
    ''' <summary>
    ''' Class-level Const declarations without a modifier are Private compile-time constants. At the
    ''' stated 200 ms per count, the limit of 10 counts spans 2000 ms.
    ''' </summary>
    Const ciTimerExtensionCounterMax As Integer = 10 '10x200ms
    ''' <summary>
    ''' It has the same count as ciTimerExtensionCounterMax but is a separate constant, so changing
    ''' one leaves the other unchanged.
    ''' </summary>
    Const ciMFUCommandNOPTimerMax As Integer = 10 '10x200ms

    ''' <summary>
    ''' A class-level Dim is Private, so each open form keeps its own module position value.
    ''' </summary>
    Dim strctModulePosition As mod_Structs.strct_USIModuleNbrModuleActive

#End Region

#Region "Attributes to be updated periodically" 'necessery for Environment tab - USI
    ''' <summary>
    ''' These doubles are instance fields with no initializer, so each reads 0.0 until code assigns
    ''' it. A fresh form therefore reports every rail at 0 V, which lies below each rail's Min
    ''' bound.
    ''' </summary>
    Dim dModuleDigitalPowerPos1_2V As Double
    Dim dModuleDigitalPowerPos2_5V As Double
    Dim dModuleDigitalPowerPos3_3V As Double
    Dim dModuleDigitalPowerPos5_0V As Double
    ''' <summary>
    ''' The two power-pad values have no Min or Max constants in this block, unlike the six named
    ''' rails.
    ''' </summary>
    Dim dModulePowerPad1 As Double
    Dim dModulePowerPad2 As Double
    Dim dModuleAnalogPowerPos12_0V As Double
    Dim dModuleAnalogPowerNeg12_0V As Double

    ''' <summary>
    ''' The tolerance band is not symmetric about each nominal value. The 1.2 V rail allows +0.3 V
    ''' and −0.2 V (1.0 to 1.5), while the 5.0 V rail allows ±0.2 V (4.8 to 5.2).
    ''' </summary>
    Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5
    ''' <summary>
    ''' On the negative rail the Max is the value closer to zero. A reading of −12.0 sits inside
    ''' −12.5..−11.8, while −11.5 is above the Max.
    ''' </summary>
    Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8

    ''' <summary>
    ''' The 1.2 V Min is written as the integer literal 1, which is widened to the Double 1.0.
    ''' </summary>
    Const cdMinModuleDigitalPowerPos1_2V As Double = 1
    Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8
    Const cdMinModuleAnalogPowerPos12_0V As Double = 11.5
    ''' <summary>
    ''' The negative rail's band is −0.5 V to +0.7 V around −12.0. Min −12.5 is half a volt below
    ''' −12.0, and Max −11.8 is 0.2 V above it.
    ''' </summary>
    Const cdMinModuleAnalogPowerNeg12_0V As Double = -12.5

    ''' <summary>
    ''' dEnvirementTemperatureValue pairs with cdMinEnvirementTemperatureValue but with
    ''' cdMaxEnvironmentTemperatureValue. Because the names are spelled differently, a search for
    ''' one spelling misses the other.
    ''' </summary>
    Dim dDCDCConverterTemperatureValue As Double
    Dim dRegulatorTemperatureValue As Double
    Dim dEnvirementTemperatureValue As Double

    ''' <summary>
    ''' All three temperature fields share the same 10 to 50 range. A reading of 55 therefore
    ''' exceeds the Max for every sensor.
    ''' </summary>
    Const cdMaxDCDCConverterTemperatureValue As Double = 50
    Const cdMaxRegulatorTemperatureValue As Double = 50
    Const cdMaxEnvironmentTemperatureValue As Double = 50

    Const cdMinDCDCConverterTemperatureValue As Double = 10
    Const cdMinRegulatorTemperatureValue As Double = 10
    Const cdMinEnvirementTemperatureValue As Double = 10

    ''' <summary>
    ''' A gain of 0 is the lowest allowed value and 1.9 the highest. A gain of 1.0 lies inside this
    ''' range.
    ''' </summary>
    Const cdMinDACGainValue As Double = 0
    Const cdMaxDACGainValue As Double = 1.9
    ''' <summary>
    ''' The offset range is symmetric around zero, from −10 to +10. The constants are declared Max
    ''' first, the reverse of the gain pair above.
    ''' </summary>
    Const cdMaxDACOffsetValue As Double = 10
    Const cdMinDACOffsetValue As Double = -10

#End Region

#End Region

#Region "Convenient Setting Output DAC"

#End Region

End Class
End Namespace
