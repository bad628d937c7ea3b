Imports System.Collections.Generic

Public Interface IGasCalculatorView
    WriteOnly Property GasCalculatorTitle() As String

    ''' <summary>
    ''' Page captions are write-only; the page order and which page opens first are set by the form.
    ''' </summary>
    WriteOnly Property CalculatorPageName() As String

    WriteOnly Property CustomGasesPageName() As String

    ''' <summary>
    ''' The OK and Cancel captions are write-only. Whatever the buttons do on click is handled
    ''' outside this interface.
    ''' </summary>
    WriteOnly Property OKButtonName() As String

    WriteOnly Property CancelButtonName() As String

    ''' <summary>
    ''' set the N2 button name
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property N2ButtonName() As String


    ''' <summary>
    ''' Get or set the N2 inspiratory numeric value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property InspiratoryN2NumericUpDown() As Double

    ''' <summary>
    ''' Set or get the N2 checked
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property N2CheckedValue() As Boolean

    ''' <summary>
    ''' Get or set the N2 expiratory value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ExpiratoryN2NumericUpDown() As Double

    ''' <summary>
    ''' Set the O2 button name
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property O2ButtonName() As String

    ''' <summary>
    ''' Get or set the O2 inspiratory numeric value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property InspiratoryO2NumericUpDown() As Double


    ''' <summary>
    ''' Set or get the O2 checked
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property O2CheckedValue() As Boolean

    ''' <summary>
    ''' Get or set the O2 expiratory numeric value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ExpiratoryO2NumericUpDown() As Double

    ''' <summary>
    ''' set CO2 button name
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property CO2ButtonName() As String


    ''' <summary>
    ''' Get or Set the inspiratory CO2
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property InspiratoryCO2NumericUpDown() As Double


    ''' <summary>
    ''' Set or get the CO2 checked
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property CO2CheckedValue() As Boolean

    ''' <summary>
    ''' Get ot set expiratory CO2
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ExpiratoryCO2NumericUpDown() As Double

    ''' <summary>
    ''' Set HE buton name
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property HEButtonName() As String

    ''' <summary>
    ''' Set OR get the inspiratory HE
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property InspiratoryHeNumericUpDown() As Double

    ''' <summary>
    ''' Set or get the HE checked
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property HeCheckedValue() As Boolean

    ''' <summary>
    ''' Set the expiratory HE
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ExpiratoryHeNumericUpDown() As Double

    ''' <summary>
    ''' Set N2O button name
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property N2OButtonName() As String

    ''' <summary>
    ''' Set or get inspiratory N2O value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property InspiratoryN2ONumericUpDown() As Double

    ''' <summary>
    ''' Get or set the checked state of N2O
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property N2OCheckedValue() As Boolean

    ''' <summary>
    ''' set ot get N2O expiratory value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ExpiratoryN2ONumericUpDown() As Double

    ''' <summary>
    ''' Set Custom 1 button name
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property Custom1ButtonName() As String

    ''' <summary>
    ''' Get or set inspiratory custom 1 value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property InspiratoryCustom1NumericUpDown() As Double

    ''' <summary>
    ''' set Or get the custom 1 checked value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property Custom1Checked() As Boolean


    ''' <summary>
    ''' Get of set expiratory custom 1 value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ExpiratoryCustom1NumericUpDown() As Double

    ''' <summary>
    ''' Set custom 2 button name
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property Custom2ButtonName() As String

    ''' <summary>
    ''' Set or Get the inspiratory 2 value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property InspiratoryCustom2NumericUpDown() As Double


    ''' <summary>
    ''' Get or set the custom 2 checked state
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property Custom2Checked() As Boolean

    ''' <summary>
    ''' get / set expiratory custom 2 value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ExpiratoryCustom2NumericUpDown() As Double

    ''' <summary>
    ''' Set custom 3 button name
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property Custom3ButtonName() As String

    ''' <summary>
    ''' get / Set inspiratory custom 3
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property InspiratoryCustom3NumericUpDown() As Double

    ''' <summary>
    ''' Get or set custom3 checked state
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property Custom3Checked() As Boolean

    ''' <summary>
    '''Get or ser expiratory custom3 value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ExpiratoryCustom3NumericUpDown() As Double

    ''' <summary>
    ''' SET custom4 button name
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property Custom4ButtonName() As String

    ''' <summary>
    ''' Get or set inspiratory custom4 value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property InspiratoryCustom4NumericUpDown() As Double

    ''' <summary>
    ''' Get or set custom4 checked value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property Custom4Checked() As Boolean


    ''' <summary>
    ''' get or set expiratory cutsom4 value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ExpiratoryCustom4NumericUpDown() As Double

    ''' <summary>
    ''' Set custom 5 button name
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property Custom5ButtonName() As String

    ''' <summary>
    ''' Get or set inspiratory custom 5 value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property InspiratoryCustom5NumericUpDown() As Double


    ''' <summary>
    ''' Get or set the custom 5 checked value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property Custom5Checked() As Boolean

    ''' <summary>
    '''Get or ser expiratory custom 5 value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ExpiratoryCustom5NumericUpDown() As Double


    ''' <summary>
    ''' Set custom 6 button name
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property Custom6ButtonName() As String


    ''' <summary>
    ''' set / get inspiratory custom 6 value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property InspiratoryCustom6NumericUpDown() As Double

    ''' <summary>
    ''' Set / get the custom 6 checked state
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property Custom6Checked() As Boolean

    ''' <summary>
    ''' set / get the expiratory custom 6 value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ExpiratoryCustom6NumericUpDown() As Double

    ''' <summary>
    ''' Set custom 7 button name
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property Custom7ButtonName() As String


    ''' <summary>
    ''' SEt /get the inspiratory custom 7 value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property InspiratoryCustom7NumericUpDown() As Double


    ''' <summary>
    ''' get or set the custom 7 checked value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property Custom7Checked() As Boolean

    ''' <summary>
    '''Get or ser expiratory custom 7 value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ExpiratoryCustom7NumericUpDown() As Double

    ''' <summary>
    ''' Set custom 8 button name
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property Custom8ButtonName() As String

    ''' <summary>
    ''' set or get the inspiratory custom 8 value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property InspiratoryCustom8NumericUpDown() As Double


    ''' <summary>
    ''' Set/get custom8 checked value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property Custom8Checked() As Boolean

    ''' <summary>
    '''setGet expiratory custom 8 value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ExpiratoryCustom8NumericUpDown() As Double

    ''' <summary>
    ''' Set custom 9 button name
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property Custom9ButtonName() As String

    ''' <summary>
    ''' set/ get custom9 inspiratory value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property InspiratoryCustom9NumericUpDown() As Double

    ''' <summary>
    ''' Get /set custom 9 checked
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property Custom9Checked() As Boolean

    ''' <summary>
    ''' Get / Set expiratory custom9 value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ExpiratoryCustom9NumericUpDown() As Double

    ''' <summary>
    ''' set custom10 button name
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property Custom10ButtonName() As String

    ''' <summary>
    ''' set / Get inspiratory custom10 value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property InspiratoryCustom10NumericUpDown() As Double


    ''' <summary>
    ''' set / get custom10 checked value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property Custom10Checked() As Boolean


    ''' <summary>
    ''' set  / get expiratory custom10 value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ExpiratoryCustom10NumericUpDown() As Double

    ''' <summary>
    ''' Set temperature label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property TemperatureLabel() As String


    ''' <summary>
    ''' Get/set inspiratory temperature value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property InspiratoryTemperatureNumericUpDown() As Double


    ''' <summary>
    ''' get / set expiratory temperature
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ExpiratoryTemperatureNumericUpDown() As Double

    ''' <summary>
    ''' set humidity label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property HumidityLabel() As String

    ''' <summary>
    ''' get / set inspiratory humidityvalue
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property InspiratoryHumidityNumericUpDown() As Double

    ''' <summary>
    ''' get/ set expiratory humidity value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ExpiratoryHumidityNumericUpDown() As Double

    ''' <summary>
    ''' set viscosity label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property ViscosityLabel() As String


    ''' <summary>
    ''' Set inspiratory viscosity value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property InspiratoryViscosityTextBox() As Double

    ''' <summary>
    ''' set expiratory viscosity
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ExpiratoryViscosityTextBox() As Double

    ''' <summary>
    ''' set molecular weight label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property MolecularWeightLabel() As String

    ''' <summary>
    ''' Set / get inspiratory molecular weight value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property InspiratoryMolecularWeightTextBox() As Double


    ''' <summary>
    ''' Set /get expiratory molecular weight value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ExpiratoryMolecularWeightTextBox() As Double

    ''' <summary>
    ''' Set blend gas label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property BlendGasLabel() As String


    ''' <summary>
    ''' GEt / set blend gas combo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property BlendGasCombo() As KeyValuePair(Of String, String)

    ''' <summary>
    ''' Get / set the blend combo index
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property BlendGasSelectedIndex() As Integer

    ''' <summary>
    ''' user defined gas label set
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property UserGas1Label() As String

    ''' <summary>
    ''' get set usergas1 unit selection combo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property SelectUserGas1Combo() As KeyValuePair(Of String, String)

    ''' <summary>
    ''' Get / Set user gas combo index
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property SelectUserGas1SelectedIndex() As Integer

    ''' <summary>
    ''' Molecular weight label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property MolecularWeight1Label() As String


    ''' <summary>
    ''' set/ get molecular weight of Usergas1
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property MolecularWeightUserGas1NumericUpDown() As Double


    ''' <summary>
    ''' Set viscosity coffiecient label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property ViscosityCoffiecient1Label() As String

    ''' <summary>
    ''' get set ViscosityCoffiecientUserGas1NumericUpDown
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ViscosityCoffiecientUserGas1NumericUpDown() As Double

    ''' <summary>
    ''' set viscosity intercept label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property ViscosityIntercept1Label() As String

    ''' <summary>
    ''' Set / get viscosity intercept value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ViscosityInterceptUserGas1NumericUpDown() As Double


    ''' <summary>
    ''' set user gas2 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property UserGas2Label() As String

    ''' <summary>
    ''' set molecular weight2 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property MolecularWeight2Label() As String

    ''' <summary>
    ''' Set viscosity coffiecent2 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property ViscosityCoffiecient2Label() As String

    ''' <summary>
    ''' set viscosity intercept2 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property ViscosityIntercept2Label() As String

    ''' <summary>
    ''' get set usergas2 unit selection combo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property SelectUserGas2Combo() As KeyValuePair(Of String, String)

    ''' <summary>
    ''' get set usergas 2 selected index
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property SelectUserGas2SelectedIndex() As Integer


    ''' <summary>
    ''' get set molecular weight of usergas2 value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property MolecularWeightUserGas2NumericUpDown() As Double

    ''' <summary>
    ''' Get set viscosity coffiecent of usergas2 value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ViscosityCoffiecientUserGas2NumericUpDown() As Double


    ''' <summary>
    ''' Get set viscosity intercept of usergas2 value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ViscosityInterceptUserGas2NumericUpDown() As Double


    ''' <summary>
    ''' user gas3 label set
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property UserGas3Label() As String

    ''' <summary>
    ''' 3molecular  weight  label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property MolecularWeight3Label() As String

    ''' <summary>
    ''' set ViscosityCoffiecient3 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property ViscosityCoffiecient3Label() As String


    ''' <summary>
    ''' set ViscosityIntercept3 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property ViscosityIntercept3Label() As String


    ''' <summary>
    ''' get set user gas3 unit selection combo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property SelectUserGas3Combo() As KeyValuePair(Of String, String)


    ''' <summary>
    ''' get set user gas3 selected index
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property SelectUserGas3SelectedIndex() As Integer

    ''' <summary>
    ''' get set usergas3 molecular weight value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property MolecularWeightUserGas3NumericUpDown() As Double


    ''' <summary>
    ''' get set viscosity coffiecient of usergas3 value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ViscosityCoffiecientUserGas3NumericUpDown() As Double


    ''' <summary>
    ''' get set viscosity intercept of usergas3 value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ViscosityInterceptUserGas3NumericUpDown() As Double

    ''' <summary>
    ''' Set label for user gas4
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property UserGas4Label() As String

    ''' <summary>
    ''' set Molecular weight 4 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property MolecularWeight4Label() As String

    ''' <summary>
    ''' set viscosity coffiecient4 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property ViscosityCoffiecient4Label() As String


    ''' <summary>
    ''' set viscosity intercept4 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property ViscosityIntercept4Label() As String


    ''' <summary>
    ''' get set usergas4 unit selection combo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property SelectUserGas4Combo() As KeyValuePair(Of String, String)


    ''' <summary>
    ''' get set usergas4 selectedindex
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property SelectUserGas4SelectedIndex() As Integer


    ''' <summary>
    ''' get set molecular weight of usergas4
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property MolecularWeightUserGas4NumericUpDown() As Double


    ''' <summary>
    ''' Get Set ViscosityCoffiecient of user gas4
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ViscosityCoffiecientUserGas4NumericUpDown() As Double

    ''' <summary>
    ''' get set viscosity intercept of user gas4
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ViscosityInterceptUserGas4NumericUpDown() As Double

    ''' <summary>
    ''' Set label for user gas5
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property UserGas5Label() As String

    ''' <summary>
    ''' set Molecular weight 5 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property MolecularWeight5Label() As String

    ''' <summary>
    ''' set viscosity coffiecient5 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property ViscosityCoffiecient5Label() As String


    ''' <summary>
    ''' set viscosity intercept 5 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property ViscosityIntercept5Label() As String


    ''' <summary>
    ''' get set usergas5 unit selection combo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property SelectUserGas5Combo() As KeyValuePair(Of String, String)


    ''' <summary>
    ''' get / set usergas5 selected index
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property SelectUserGas5SelectedIndex() As Integer


    ''' <summary>
    ''' get set molecular weight of Usergas5
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property MolecularWeightUserGas5NumericUpDown() As Double


    ''' <summary>
    ''' get set ViscosityCoffiecient of usergas5
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ViscosityCoffiecientUserGas5NumericUpDown() As Double


    ''' <summary>
    ''' get set ViscosityIntercept of usergas5
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ViscosityInterceptUserGas5NumericUpDown() As Double


    ''' <summary>
    ''' Set label for user gas6
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property UserGas6Label() As String

    ''' <summary>
    ''' set Molecular weight 6 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property MolecularWeight6Label() As String

    ''' <summary>
    ''' set viscosity coffiecient6 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property ViscosityCoffiecient6Label() As String

    ''' <summary>
    ''' set viscosity intercept 6 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property ViscosityIntercept6Label() As String


    ''' <summary>
    ''' get set usergas6 unit selection combo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property SelectUserGas6Combo() As KeyValuePair(Of String, String)


    ''' <summary>
    ''' get set index of usergas 6
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property SelectUserGas6SelectedIndex() As Integer


    ''' <summary>
    ''' set usergas6 molecular weight numeric up down
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property MolecularWeightUserGas6NumericUpDown() As Double


    ''' <summary>
    ''' set ViscosityCoffiecientUSerGas6 value
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ViscosityCoffiecientUserGas6NumericUpDown() As Double

    ''' <summary>
    ''' set viscosity intercept of usersgas6
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ViscosityInterceptUserGas6NumericUpDown() As Double

    ''' <summary>
    ''' user gas7 label set
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property UserGas7Label() As String

    ''' <summary>
    ''' set Molecular weight 7 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property MolecularWeight7Label() As String

    ''' <summary>
    ''' set viscosity coffiecient7 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property ViscosityCoffiecient7Label() As String


    ''' <summary>
    ''' set viscosity intercept 7 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property ViscosityIntercept7Label() As String


    ''' <summary>
    ''' set usergas7 unit selection combo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property SelectUserGas7Combo() As KeyValuePair(Of String, String)


    ''' <summary>
    ''' set selected index of usergas7
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property SelectUserGas7SelectedIndex() As Integer

    ''' <summary>
    ''' set usergas7 molecular weight
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property MolecularWeightUserGas7NumericUpDown() As Double

    ''' <summary>
    ''' Set ViscosityCoffiecient of usergas7
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ViscosityCoffiecientUserGas7NumericUpDown() As Double


    ''' <summary>
    ''' get set viscosity intercept usergas7
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ViscosityInterceptUserGas7NumericUpDown() As Double


    ''' <summary>
    ''' set label for user gas8
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property UserGas8Label() As String

    ''' <summary>
    ''' set Molecular weight 8 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property MolecularWeight8Label() As String

    ''' <summary>
    ''' set viscosity coffiecient8 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property ViscosityCoffiecient8Label() As String


    ''' <summary>
    ''' set viscosity intercept 8 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property ViscosityIntercept8Label() As String


    ''' <summary>
    ''' set usergas8 unit selection combo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property SelectUserGas8Combo() As KeyValuePair(Of String, String)

    ''' <summary>
    ''' get set usergas8 selected index
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property SelectUserGas8SelectedIndex() As Integer


    ''' <summary>
    ''' get set molecular weight value of usergas8
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property MolecularWeightUserGas8NumericUpDown() As Double


    ''' <summary>
    ''' get set ViscosityCoffiecient of usergas8
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ViscosityCoffiecientUserGas8NumericUpDown() As Double


    ''' <summary>
    ''' get set viscosity intercept for usergas8
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ViscosityInterceptUserGas8NumericUpDown() As Double

    ''' <summary>
    ''' Set label for user gas9
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property UserGas9Label() As String


    ''' <summary>
    ''' Set Molecular weight 9 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property MolecularWeight9Label() As String

    ''' <summary>
    ''' set viscosity coffiecient9 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property ViscosityCoffiecient9Label() As String

    ''' <summary>
    ''' set viscosity intercept 9 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property ViscosityIntercept9Label() As String


    ''' <summary>
    ''' set usergas9 unit selection combo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property SelectUserGas9Combo() As KeyValuePair(Of String, String)


    ''' <summary>
    ''' get set usergas9 selectedindex
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property SelectUserGas9SelectedIndex() As Integer


    ''' <summary>
    ''' get set molecular weight of usergas9
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property MolecularWeightUserGas9NumericUpDown() As Double


    ''' <summary>
    ''' get set viscosity coffiecient of usergas9
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ViscosityCoffiecientUserGas9NumericUpDown() As Double


    ''' <summary>
    ''' get set viscosity intercept for usergas9
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ViscosityInterceptUserGas9NumericUpDown() As Double

    ''' <summary>
    ''' Set label for user gas10
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property UserGas10Label() As String


    ''' <summary>
    ''' Set Molecular weight 10 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property MolecularWeight10Label() As String


    ''' <summary>
    ''' set viscosity coffiecient10 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property ViscosityCoffiecient10Label() As String


    ''' <summary>
    ''' set viscosity intercept 10 label
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    WriteOnly Property ViscosityIntercept10Label() As String


    ''' <summary>
    ''' get set usergas10 unit selection combo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property SelectUserGas10Combo() As KeyValuePair(Of String, String)


    ''' <summary>
    ''' get set usergas10 selectedindex
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property SelectUserGas10SelectedIndex() As Integer


    ''' <summary>
    ''' get set molecular weight value numeric up down for usergas 10
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property MolecularWeightUserGas10NumericUpDown() As Double


    ''' <summary>
    ''' get set ViscosityCoffiecient of usergas10
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ViscosityCoffiecientUserGas10NumericUpDown() As Double


    ''' <summary>
    ''' get set viscosity intercept for usergas10
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property ViscosityInterceptUserGas10NumericUpDown() As Double

    ''' <summary>
    ''' Get /set to know if Write to xml is required or not
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Property WriteToXmlRequired() As Boolean

End Interface
