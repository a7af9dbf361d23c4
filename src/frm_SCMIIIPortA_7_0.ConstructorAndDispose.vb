Option Explicit On
Option Strict On

Namespace Power_Config_Advanced
Partial Friend Class frm_SCMIIIPortA_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    'FICHE DESCRIPTIVE COMPLETE DU FORMULAIRE DE SETUP-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '---Référence du module sur la base documentaire (objectif: code GPIB pour identifier la version de ce module).
    '---Ce numéro sera à priori 117. Il doit référer le module SCMIIIPORTA----------------------------------------------------
    'ici il faut mettre la référence du module de test sur la base documentaire
    ' dans la bas documentaire ceci se traduit par: Document= TEST/3797_000_117
    '-------------------------------------------------------------------------------------------------------------------------
    '---Version de cette fiche---------------------------------------------------------------------------------------------------
    'Version="7.0"
    '---Date de création de cette fiche------------------------------------------------------------------------------------------------------
    'Date="12/03/09"
    '---Commentaires sur la version------------------------------------------------------------------------------------------------
    'Raison="Première release de ce type de Program. Programme de Base"
    ' Module de base qui permettra de créer d'autre module par copies successives pour arriver progressivement à un module complet
    ' Normalement je ne devrai faire que des copier et modifier l'entête et le corps du Programme.
    '************************************************************************************************************************************************************************************************************************************************

    '************************************************************************************************************************************************************************************************************************************************
    'This file uses the Advanced GUI type Configuration Document:
    '3349_000_0016_SCMIIIA Setup GUI Version 7.2 ADVANCED.vsd
    'All variables related to the GUI are at the module level and are set in the load event.
    'The  TOP of the form specifies the variables common to all modules


#Region " CONTROL OF FORM: CONTRUCTOR, LOAD, SHOW, CLOSE "
    '------------------------------------------------------------------------------------------------------
    'Purpose of the code is to initialise the form and to call the dispose to release the created Form
    '------------------------------------------------------------------------------------------------------

    Public Sub New()
        ' The base form must be built before InitializeComponent adds controls to it.
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' disposing is False when called from the finalizer, and then the managed components
            ' must not be touched.
            If disposing Then
                ' components stays Nothing when the designer placed no component that needs it, so
                ' the check avoids a null call.
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            ' MyBase.Dispose sits in Finally so the base form is still released when disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

    '------------------------------------------------------------------------------------------------------
    'This procedures receives the events from the controls placed on Frame of the menu.
    'Purpose is to:
    ' 1°) capture the change in data in the control and set the corresponding variables,
    ' 2°) save the change in the DB_REC Structure () and
    ' 3°) save the date the configuration (module) was last changed.
    '               (see DB_REC declaration in form frmMessageTrtSCMIIIPortA_4_5 for more details)
    'Use:
    ' 1°) to read the Events in this form and in subclasses
    '------------------------------------------------------------------------------------------------------
    Private _handler As System.EventHandler = Sub(sender As Object, e As System.EventArgs)
                                                  ' The lambda passes Me along with sender and e, so
                                                  ' one shared routine can act on whichever setup form
                                                  ' raised the event.
                                                  Call mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
                                              End Sub

#End Region


#Region " FORM LEVEL VARIABLES"

    '------------------------------------------------------------------------------------------------------
    ' Purpose of the code is to declare the GUI variables at the start of the program so that they are 
    ' known at the form level (in all subroutines of this form)
    ' All variables concerning one form should be located here.
    ' Otherwise (if not) bad surprise when you do the conf and test for acknowlegdge request from
    ' LabWindows
    '------------------------------------------------------------------------------------------------------

    'IMPORTANT variables that have to be known at all levels of this programm

    'Variable to control the load process of this form
    Private bFormCompletelyLoaded As Boolean = False

    'Variables attached to tabSupplyVoltage
    Private dMaxModuleDigitalPowerPos1_2V As Double = 1.5
    ''' <summary>
    ''' The 1.2 V rail is not symmetric. It is accepted from 1.0 V to 1.5 V.
    ''' </summary>
    Private dMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private dMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Private dMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Private dMaxModuleDigitalPowerPos12_0V As Double = 12.3
    ''' <summary>
    ''' The 2.75 V analog rail is bounded at 2.95 V here and at 2.55 V below, which is ±0.2 V.
    ''' </summary>
    Private dMaxModuleAnalogPowerPos2_75V As Double = 2.95
    Private dMaxModuleAnalogPowerPos5_0V As Double = 5.2
    Private dMaxModuleAnalogPowerPos12_0V As Double = 12.3
    Private dMaxModuleAnalogPowerNeg12_0V As Double = -11.7

    ''' <summary>
    ''' Each minimum pairs with the maximum of the same rail above. The 3.3 V digital rail, for
    ''' example, is accepted from 3.1 V to 3.5 V, which is ±0.2 V.
    ''' </summary>
    Private dMinModuleDigitalPowerPos1_2V As Double = 1.0
    Private dMinModuleDigitalPowerPos2_5V As Double = 2.3
    Private dMinModuleDigitalPowerPos3_3V As Double = 3.1
    Private dMinModuleDigitalPowerPos5_0V As Double = 4.8
    ''' <summary>
    ''' The 12 V digital rail uses the same 11.7 V to 12.3 V window as the 12 V analog rail, which
    ''' is ±0.3 V.
    ''' </summary>
    Private dMinModuleDigitalPowerPos12_0V As Double = 11.7
    Private dMinModuleAnalogPowerPos2_75V As Double = 2.55
    Private dMinModuleAnalogPowerPos5_0V As Double = 4.8
    Private dMinModuleAnalogPowerPos12_0V As Double = 11.7
    ''' <summary>
    ''' On the negative rail the minimum is the more negative value, so Min &lt; Max still holds
    ''' numerically: -12.3 &lt; -11.7.
    ''' </summary>
    Private dMinModuleAnalogPowerNeg12_0V As Double = -12.3


    'Variables attached to tabAnalogInputConfiguration
    Friend FriendClass_strctComparatorModule(8) As strct_ComparatorModule

    'Variables attached to tabEnvironmentConfiguration

    Friend FriendClass_dHS_ADC_Value(4) As Double
    ''' <summary>
    ''' All four temperature sensors share the same default limits of 10.0 to 50.0.
    ''' </summary>
    Friend FriendClass_dMaxFPGATemperatureValue As Double = 50.0
    Friend FriendClass_dMaxRegulatorTemperatureValue As Double = 50.0
    Friend FriendClass_dMaxEnvironmentTemperatureValue As Double = 50.0
    Friend FriendClass_dMaxADCTemperatureValue As Double = 50.0

    Friend FriendClass_dMinFPGATemperatureValue As Double = 10.0
    Friend FriendClass_dMinRegulatorTemperatureValue As Double = 10.0
    Friend FriendClass_dMinEnvironmentTemperatureValue As Double = 10.0
    Friend FriendClass_dMinADCTemperatureValue As Double = 10.0


    'Variables Attached to tabDACOsetConfiguration
    Private dMinDACGainValue As Double = 0.0
    ''' <summary>
    ''' The gain range runs from 0.0 to 1.9.
    ''' </summary>
    Private dMaxDACGainValue As Double = 1.9
    ''' <summary>
    ''' The offset range is symmetric around zero, from -10.0 to +10.0.
    ''' </summary>
    Private dMaxDACOffsetValue As Double = 10.0
    Private dMinDACOffsetValue As Double = -10.0


#End Region

End Class
End Namespace
