' Reads analyzer preference and test-guide settings from fixed XML node paths into DTO objects. It
' writes single settings groups back to XML and computes the humid-gas mixture viscosity and mean
' molecular weight for the inspiratory and expiratory sides. Each load method creates an empty
' DTO, passes it with its node path to Common.XmlParser.ReadFromXml and returns what that call
' gives back. Each write method hands a caller-supplied node name and DTO to the parser instance
' held in commonObject. The calculation reads gas percentages, temperatures, humidities and
' per-gas constants from the IPreference it is given and writes four results back into that same
' object. Every method logs a failure together with its stack trace and rethrows it, and three of
' the load methods share customSetupObject.
Imports System.Runtime.InteropServices

Public Class PreferenceData

#Region "Private Variables"

    ''' <summary>
    ''' Holds the result of the last LoadPreference call. It is typed as the interface, so the value
    ''' returned by ReadFromXml is converted to IPreference when it is assigned here.
    ''' </summary>
    Private IPreferenceObject As PlugInDTO.IPreference
    ''' <summary>
    ''' Declared as Object, so member accesses such as customSetupObject.UnitSettings are resolved
    ''' at run time. That late binding only compiles with Option Strict Off, and a misspelled member
    ''' fails only when the line runs. LoadPreference, LoadRequiredPreference and LoadGasCalculator
    ''' all overwrite this field, so it holds whatever the most recent of them produced.
    ''' </summary>
    Private customSetupObject As Object
    ''' <summary>
    ''' The parser instance created with this class. Only the five Set methods use it, for
    ''' WriteToXml. The load methods call ReadFromXml on the type instead, so they do not touch this
    ''' instance.
    ''' </summary>
    Private commonObject As Common.XmlParser = New Common.XmlParser
    ''' <summary>
    ''' Holds the fresh TestGuideDisplay that LoadTestGuide hands to ReadFromXml alongside the node
    ''' path.
    ''' </summary>
    Private testGuideObject As Object
    ''' <summary>
    ''' Holds what ReadFromXml returned for the test-guide node, converted to ITestGuide. This is
    ''' the value LoadTestGuide returns.
    ''' </summary>
    Private ITestguideObject As PlugInDTO.ITestGuide
#End Region


    ''' <summary>
    ''' Returns the test-guide display settings read from the TestGuideDisplay node under the device
    ''' entry. A new TestGuideDisplay is created on each call and given to the reader. The reader's
    ''' return value, not that new object, is what the caller receives. The return type is Object,
    ''' so callers must cast it back to ITestGuide.
    ''' </summary>
    Friend Function LoadTestGuide() As Object

        Try

            testGuideObject = New PlugInDTO.TestGuideDisplay
            ' The node path is absolute and fixed. Any change to the XML layout has to be mirrored
            ' in this string and in the matching paths of the other load methods.
            ITestguideObject = Common.XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/TestGuideDisplay", testGuideObject)
            Return ITestguideObject

        Catch exGFA As Common.GasFlowAnalyzerException
            ' The log text joins the message, the current time formatted with the current culture
            ' (appended with no separator), a line break and the exception's stack trace. Only the
            ' stack trace of the exception is included in the entry.
            Common.LogClass.LogMessages(Me, "Error while loading the Test Guide controls." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exGFA.StackTrace, Common.EnumMessageType.Error)

            ' A bare Throw rethrows the same exception with its original stack trace intact.
            ' Callers therefore see exactly what ReadFromXml or the conversion raised, after it
            ' has been logged.
            Throw

        Catch exCom As COMException
            ' Reached only for COM interop failures, because GasFlowAnalyzerException is matched
            ' first when it applies. The handling is identical: log, then rethrow.
            Common.LogClass.LogMessages(Me, "Error while loading the Test Guide controls." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exCom.StackTrace, Common.EnumMessageType.Error)

            Throw

        Catch ex As Exception
            ' Must stay the last Catch. Visual Basic takes the first Catch whose type matches, so
            ' placing this general handler earlier would make the two specific handlers
            ' unreachable.
            Common.LogClass.LogMessages(Me, "Error while loading the Test Guide controls." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & ex.StackTrace, Common.EnumMessageType.Error)

            Throw
        End Try
    End Function

    ''' <summary>
    ''' Reads the whole Preference node under the device entry in one call and returns it as Object.
    ''' The result is also kept in IPreferenceObject. A later call replaces that field, but callers
    ''' keep the reference they already received.
    ''' </summary>
    Friend Function LoadPreference() As Object

        Try
            ' Overwrites the shared customSetupObject, discarding whatever LoadRequiredPreference
            ' or LoadGasCalculator last put there.
            customSetupObject = New PlugInDTO.Preference
            ' If the object that ReadFromXml returns cannot be converted to IPreference at run
            ' time, this assignment throws. The Catch blocks below then log the failure and
            ' rethrow it.
            IPreferenceObject = Common.XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/Preference", customSetupObject)
            Return IPreferenceObject
        Catch exGFA As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception when loading the control." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exGFA.StackTrace, Common.EnumMessageType.Error)

            Throw

        Catch exCom As COMException
            Common.LogClass.LogMessages(Me, "Exception when loading the control." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exCom.StackTrace, Common.EnumMessageType.Error)

            Throw

        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception when loading the control." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & ex.StackTrace, Common.EnumMessageType.Error)

            Throw
        End Try
    End Function

    ''' <summary>
    ''' Builds a Preference from four child nodes read separately: UnitSettings,
    ''' VentilatorTestSettings, AdvanceGasSettings and GasSettings. Any other member of Preference,
    ''' such as GasCalculator, keeps whatever the Preference constructor left in it. The reads run
    ''' in the order written. If one throws, the partly filled object stays in customSetupObject but
    ''' is not returned.
    ''' </summary>
    Friend Function LoadRequiredPreference() As Object

        Try

            customSetupObject = New PlugInDTO.Preference
            ' Late-bound property assignment through the Object-typed field. Each child node gets
            ' its own new DTO as the template passed to the reader.
            customSetupObject.UnitSettings = Common.XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/Preference/UnitSettings", New PlugInDTO.UnitSettings)
            customSetupObject.VentilatorTestSettings = Common.XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/Preference/VentilatorTestSettings", New PlugInDTO.VentilatorTestSettings)
            customSetupObject.AdvanceGasSettings = Common.XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/Preference/AdvanceGasSettings", New PlugInDTO.AdvanceGasSettings)
            customSetupObject.GasSettings = Common.XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/Preference/GasSettings", New PlugInDTO.GasSettings)
            ' Returns the shared field itself, so a later call to any of the three Preference or
            ' GasCalculator loaders replaces this field but not the reference already handed out.
            Return customSetupObject

        Catch exGFA As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception when loading the control." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exGFA.StackTrace, Common.EnumMessageType.Error)

            Throw

        Catch exCom As COMException
            Common.LogClass.LogMessages(Me, "Exception when loading the control." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exCom.StackTrace, Common.EnumMessageType.Error)

            Throw

        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception when loading the control." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & ex.StackTrace, Common.EnumMessageType.Error)

            Throw
        End Try
    End Function

    ''' <summary>
    ''' Reads only the GasCalculator node nested under Preference. Unlike LoadRequiredPreference, it
    ''' replaces customSetupObject with the value returned by the reader rather than setting members
    ''' on the new object.
    ''' </summary>
    Friend Function LoadGasCalculator() As Object

        Try

            customSetupObject = New PlugInDTO.GasCalculator
            ' The object created on the line above is passed in as the template and then
            ' overwritten by the return value. What is returned is whatever ReadFromXml produced.
            customSetupObject = Common.XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/Preference/GasCalculator", customSetupObject)
            Return customSetupObject

        Catch exGFA As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception when loading the control." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exGFA.StackTrace, Common.EnumMessageType.Error)

            Throw

        Catch exCom As COMException
            Common.LogClass.LogMessages(Me, "Exception when loading the control." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exCom.StackTrace, Common.EnumMessageType.Error)

            Throw

        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception when loading the control." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & ex.StackTrace, Common.EnumMessageType.Error)

            Throw
        End Try
    End Function

    ''' <summary>
    ''' Writes one AdvanceGasSettings object to the node named by strNodeName through the shared
    ''' parser instance. The node name is passed through unchanged, and this class does not check
    ''' it.
    ''' </summary>
    Friend Sub SetAdvanceControlToXML(ByVal strNodeName As String, ByVal _IPreferenceEntity As PlugInDTO.AdvanceGasSettings)

        Try

            ' Failures from WriteToXml follow the same log-then-rethrow pattern as the load
            ' methods. The caller learns of a failed write only through the rethrown exception.
            commonObject.WriteToXml(strNodeName, _IPreferenceEntity)

        Catch exGFA As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while setting the values to the controls/ XML." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exGFA.StackTrace, Common.EnumMessageType.Error)

            Throw

        Catch exCom As COMException
            Common.LogClass.LogMessages(Me, "Exception while setting the values to the controls/ XML." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exCom.StackTrace, Common.EnumMessageType.Error)

            Throw

        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while setting the values to the controls/ XML." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & ex.StackTrace, Common.EnumMessageType.Error)

            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Writes a GasCalculator object to the given node. The five Set methods differ only in their
    ''' parameter type, which lets the compiler reject a DTO of the wrong kind for each settings
    ''' group.
    ''' </summary>
    Friend Sub SetGasCalculatorControlToXML(ByVal strNodeName As String, ByVal _IPreferenceEntity As PlugInDTO.GasCalculator)

        Try

            commonObject.WriteToXml(strNodeName, _IPreferenceEntity)

        Catch exGFA As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while setting the values to the controls/ XML." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exGFA.StackTrace, Common.EnumMessageType.Error)

            Throw

        Catch exCom As COMException
            Common.LogClass.LogMessages(Me, "Exception while setting the values to the controls/ XML." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exCom.StackTrace, Common.EnumMessageType.Error)

            Throw

        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while setting the values to the controls/ XML." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & ex.StackTrace, Common.EnumMessageType.Error)

            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Writes a GasSettings object to the given node through the same parser instance.
    ''' </summary>
    Friend Sub SetGasSettingControlToXML(ByVal strNodeName As String, ByVal _IPreferenceEntity As PlugInDTO.GasSettings)

        Try

            commonObject.WriteToXml(strNodeName, _IPreferenceEntity)

        Catch exGFA As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while setting the values to the controls/ XML." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exGFA.StackTrace, Common.EnumMessageType.Error)

            Throw

        Catch exCom As COMException
            Common.LogClass.LogMessages(Me, "Exception while setting the values to the controls/ XML." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exCom.StackTrace, Common.EnumMessageType.Error)

            Throw

        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while setting the values to the controls/ XML." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & ex.StackTrace, Common.EnumMessageType.Error)

            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Writes a UnitSettings object to the given node through the same parser instance.
    ''' </summary>
    Friend Sub SetUnitSettingControlToXML(ByVal strNodeName As String, ByVal _IPreferenceEntity As PlugInDTO.UnitSettings)

        Try

            commonObject.WriteToXml(strNodeName, _IPreferenceEntity)

        Catch exGFA As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while setting the values to the controls/ XML." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exGFA.StackTrace, Common.EnumMessageType.Error)

            Throw

        Catch exCom As COMException
            Common.LogClass.LogMessages(Me, "Exception while setting the values to the controls/ XML." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exCom.StackTrace, Common.EnumMessageType.Error)

            Throw

        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while setting the values to the controls/ XML." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & ex.StackTrace, Common.EnumMessageType.Error)

            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Writes a VentilatorTestSettings object to the given node through the same parser instance.
    ''' </summary>
    Friend Sub SetVentillatorSettingControlToXML(ByVal strNodeName As String, ByVal _IPreferenceEntity As PlugInDTO.VentilatorTestSettings)

        Try

            commonObject.WriteToXml(strNodeName, _IPreferenceEntity)

        Catch exGFA As Common.GasFlowAnalyzerException
            Common.LogClass.LogMessages(Me, "Exception while setting the values to the controls/ XML." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exGFA.StackTrace, Common.EnumMessageType.Error)

            Throw

        Catch exCom As COMException
            Common.LogClass.LogMessages(Me, "Exception while setting the values to the controls/ XML." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exCom.StackTrace, Common.EnumMessageType.Error)

            Throw

        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while setting the values to the controls/ XML." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & ex.StackTrace, Common.EnumMessageType.Error)

            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Computes mixture viscosity and mean molecular weight for the inspiratory side (row 0) and
    ''' the expiratory side (row 1). strPropName selects which named value is read from every
    ''' per-property Value object and which one the four results are written to. Steps:
    ''' per-component viscosity from temperature; water-vapour fraction from temperature and
    ''' humidity; each gas percentage scaled by the dry share; square-root-of-molecular-weight
    ''' weighted mean of the viscosities; fraction-weighted sum of molecular weights.
    ''' </summary>
    Friend Function CalculateViscosityAndMolecularWeight(ByVal strPropName As String, ByVal _IPreferenceEntity As PlugInDTO.IPreference) As PlugInDTO.IPreference

        Try

            '0 - Inspiratory
            '1 - Expiratory
            Dim dblViscosity(1, 15) As Double
            ' Bounds in Visual Basic are upper indices, so (1, 15) gives 2 rows by 16 columns.
            ' dblDensity holds each component's fraction of the humid gas. dblDensity1 and
            ' dblDensity2 hold the numerator and denominator terms of the viscosity average.
            Dim dblDensity(1, 15) As Double
            Dim dblDensity1(1, 15) As Double
            Dim dblDensity2(1, 15) As Double
            Dim dblPH2O(1) As Double
            ' Only entries 5 through 14 are filled, one per custom gas, matching the column
            ' numbers of the two-dimensional arrays.
            Dim dblUser4_5_6_13_14_15_16_Intercept(15) As Double
            Dim dblUser4_5_6_13_14_15_16_Coefficient(15) As Double
            ' Only entries 5 through 14 are set. They are kept so that the molecular-weight sums
            ' further down can reuse the custom-gas values without looking them up again.
            Dim dblMolecularWeightUser(15) As Double
            ' Entry 0 is the inspiratory mean molecular weight and entry 1 the expiratory one.
            Dim dblMolecularWeight(1) As Double

            ' dblSPH2O and dblHumidityMassFraction are reused for both sides. The names pair
            ' crosswise: dblNumerator1 with dblDenominator is inspiratory, and dblNumerator with
            ' dblDenominator1 is expiratory.
            Dim dblHumidityMassFraction As Double
            Dim dblSPH2O As Double
            Dim dblDenominator As Double
            Dim dblDenominator1 As Double
            Dim dblNumerator As Double
            Dim dblNumerator1 As Double

            '1 nitrogen.
            '2 oxygen.
            '3 carbon dioxide.
            '4 nitrous oxide.
            '5 helium.

            '[strPropName]
            'CO2
            'HE
            'N2
            'N2O
            'O2
            'VD
            'VT
            'WV

            ' 0 - nitrogen        ' 1 - oxygen            ' 2 - carbon dioxide ' 3 - nitrous oxide  ' 4 - helium 
            ' 5 - custom gas 1.   ' 6 - custom gas 2.     ' 7 - custom gas 3.  ' 8 - custom gas 4. ' 9 - custom gas 5. 
            '10 - custom gas 6.  '11 - custom gas 7.     '12 - custom gas 8.  '13 - custom gas 9. '14 - custom gas 10.  

            'Viscosity 
            '15 - water vapor

            ' Water Vapor 
            ' Viscosity
            ' viscosity in micro;Poise(g/cm * sec * 1e-6);
            ' T - temperature in degEesCs(c)

            dblViscosity(0, 0) = _IPreferenceEntity.GasCalculator.Calculator.N2.ViscosityIntercept + _IPreferenceEntity.GasCalculator.Calculator.N2.ViscosityCoefficient * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Inspiratory.Value.GetPropertyValue(strPropName)
            ' For N2, O2, CO2, N2O and He, viscosity is linear in temperature: intercept plus
            ' coefficient times the temperature for that side. For example, intercept 170,
            ' coefficient 0.5 and temperature 20 give 170 + 10 = 180. Both sides share the same
            ' constants and differ only in temperature.
            dblViscosity(1, 0) = _IPreferenceEntity.GasCalculator.Calculator.N2.ViscosityIntercept + _IPreferenceEntity.GasCalculator.Calculator.N2.ViscosityCoefficient * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Expiratory.Value.GetPropertyValue(strPropName)

            dblViscosity(0, 1) = _IPreferenceEntity.GasCalculator.Calculator.O2.ViscosityIntercept + _IPreferenceEntity.GasCalculator.Calculator.O2.ViscosityCoefficient * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Inspiratory.Value.GetPropertyValue(strPropName)
            dblViscosity(1, 1) = _IPreferenceEntity.GasCalculator.Calculator.O2.ViscosityIntercept + _IPreferenceEntity.GasCalculator.Calculator.O2.ViscosityCoefficient * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Expiratory.Value.GetPropertyValue(strPropName)

            dblViscosity(0, 2) = _IPreferenceEntity.GasCalculator.Calculator.CO2.ViscosityIntercept + _IPreferenceEntity.GasCalculator.Calculator.CO2.ViscosityCoefficient * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Inspiratory.Value.GetPropertyValue(strPropName)
            dblViscosity(1, 2) = _IPreferenceEntity.GasCalculator.Calculator.CO2.ViscosityIntercept + _IPreferenceEntity.GasCalculator.Calculator.CO2.ViscosityCoefficient * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Expiratory.Value.GetPropertyValue(strPropName)

            dblViscosity(0, 3) = _IPreferenceEntity.GasCalculator.Calculator.N2O.ViscosityIntercept + _IPreferenceEntity.GasCalculator.Calculator.N2O.ViscosityCoefficient * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Inspiratory.Value.GetPropertyValue(strPropName)
            dblViscosity(1, 3) = _IPreferenceEntity.GasCalculator.Calculator.N2O.ViscosityIntercept + _IPreferenceEntity.GasCalculator.Calculator.N2O.ViscosityCoefficient * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Expiratory.Value.GetPropertyValue(strPropName)

            dblViscosity(0, 4) = _IPreferenceEntity.GasCalculator.Calculator.He.ViscosityIntercept + _IPreferenceEntity.GasCalculator.Calculator.He.ViscosityCoefficient * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Inspiratory.Value.GetPropertyValue(strPropName)
            dblViscosity(1, 4) = _IPreferenceEntity.GasCalculator.Calculator.He.ViscosityIntercept + _IPreferenceEntity.GasCalculator.Calculator.He.ViscosityCoefficient * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Expiratory.Value.GetPropertyValue(strPropName)

            ' Custom gases use a two-level lookup. UserGas1.GasType gives the key stored under
            ' strPropName, and that key selects which intercept and coefficient are read.
            ' Different property names can therefore use different constants for the same custom
            ' slot.
            dblUser4_5_6_13_14_15_16_Intercept(5) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas1.ViscosityIntercept.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas1.GasType.GetPropertyValue(strPropName))
            dblUser4_5_6_13_14_15_16_Coefficient(5) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas1.ViscosityCoefficient.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas1.GasType.GetPropertyValue(strPropName))
            ' Custom-gas viscosity uses the same linear form and the same inspiratory and
            ' expiratory temperatures as the fixed gases.
            dblViscosity(0, 5) = dblUser4_5_6_13_14_15_16_Intercept(5) + dblUser4_5_6_13_14_15_16_Coefficient(5) * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Inspiratory.Value.GetPropertyValue(strPropName)
            dblViscosity(1, 5) = dblUser4_5_6_13_14_15_16_Intercept(5) + dblUser4_5_6_13_14_15_16_Coefficient(5) * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Expiratory.Value.GetPropertyValue(strPropName)

            ' UserGas2 fills column 6. The pattern continues so that UserGasN always fills column
            ' N + 4, up to UserGas10 in column 14.
            dblUser4_5_6_13_14_15_16_Intercept(6) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas2.ViscosityIntercept.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas2.GasType.GetPropertyValue(strPropName))
            dblUser4_5_6_13_14_15_16_Coefficient(6) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas2.ViscosityCoefficient.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas2.GasType.GetPropertyValue(strPropName))
            dblViscosity(0, 6) = dblUser4_5_6_13_14_15_16_Intercept(6) + dblUser4_5_6_13_14_15_16_Coefficient(6) * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Inspiratory.Value.GetPropertyValue(strPropName)
            dblViscosity(1, 6) = dblUser4_5_6_13_14_15_16_Intercept(6) + dblUser4_5_6_13_14_15_16_Coefficient(6) * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Expiratory.Value.GetPropertyValue(strPropName)

            dblUser4_5_6_13_14_15_16_Intercept(7) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas3.ViscosityIntercept.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas3.GasType.GetPropertyValue(strPropName))
            dblUser4_5_6_13_14_15_16_Coefficient(7) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas3.ViscosityCoefficient.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas3.GasType.GetPropertyValue(strPropName))
            dblViscosity(0, 7) = dblUser4_5_6_13_14_15_16_Intercept(7) + dblUser4_5_6_13_14_15_16_Coefficient(7) * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Inspiratory.Value.GetPropertyValue(strPropName)
            dblViscosity(1, 7) = dblUser4_5_6_13_14_15_16_Intercept(7) + dblUser4_5_6_13_14_15_16_Coefficient(7) * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Expiratory.Value.GetPropertyValue(strPropName)

            dblUser4_5_6_13_14_15_16_Intercept(8) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas4.ViscosityIntercept.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas4.GasType.GetPropertyValue(strPropName))
            dblUser4_5_6_13_14_15_16_Coefficient(8) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas4.ViscosityCoefficient.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas4.GasType.GetPropertyValue(strPropName))
            dblViscosity(0, 8) = dblUser4_5_6_13_14_15_16_Intercept(8) + dblUser4_5_6_13_14_15_16_Coefficient(8) * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Inspiratory.Value.GetPropertyValue(strPropName)
            dblViscosity(1, 8) = dblUser4_5_6_13_14_15_16_Intercept(8) + dblUser4_5_6_13_14_15_16_Coefficient(8) * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Expiratory.Value.GetPropertyValue(strPropName)

            dblUser4_5_6_13_14_15_16_Intercept(9) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas5.ViscosityIntercept.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas5.GasType.GetPropertyValue(strPropName))
            dblUser4_5_6_13_14_15_16_Coefficient(9) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas5.ViscosityCoefficient.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas5.GasType.GetPropertyValue(strPropName))
            dblViscosity(0, 9) = dblUser4_5_6_13_14_15_16_Intercept(9) + dblUser4_5_6_13_14_15_16_Coefficient(9) * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Inspiratory.Value.GetPropertyValue(strPropName)
            dblViscosity(1, 9) = dblUser4_5_6_13_14_15_16_Intercept(9) + dblUser4_5_6_13_14_15_16_Coefficient(9) * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Expiratory.Value.GetPropertyValue(strPropName)

            dblUser4_5_6_13_14_15_16_Intercept(10) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas6.ViscosityIntercept.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas6.GasType.GetPropertyValue(strPropName))
            dblUser4_5_6_13_14_15_16_Coefficient(10) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas6.ViscosityCoefficient.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas6.GasType.GetPropertyValue(strPropName))
            dblViscosity(0, 10) = dblUser4_5_6_13_14_15_16_Intercept(10) + dblUser4_5_6_13_14_15_16_Coefficient(10) * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Inspiratory.Value.GetPropertyValue(strPropName)
            dblViscosity(1, 10) = dblUser4_5_6_13_14_15_16_Intercept(10) + dblUser4_5_6_13_14_15_16_Coefficient(10) * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Expiratory.Value.GetPropertyValue(strPropName)

            dblUser4_5_6_13_14_15_16_Intercept(11) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas7.ViscosityIntercept.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas7.GasType.GetPropertyValue(strPropName))
            dblUser4_5_6_13_14_15_16_Coefficient(11) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas7.ViscosityCoefficient.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas7.GasType.GetPropertyValue(strPropName))
            dblViscosity(0, 11) = dblUser4_5_6_13_14_15_16_Intercept(11) + dblUser4_5_6_13_14_15_16_Coefficient(11) * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Inspiratory.Value.GetPropertyValue(strPropName)
            dblViscosity(1, 11) = dblUser4_5_6_13_14_15_16_Intercept(11) + dblUser4_5_6_13_14_15_16_Coefficient(11) * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Expiratory.Value.GetPropertyValue(strPropName)

            dblUser4_5_6_13_14_15_16_Intercept(12) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas8.ViscosityIntercept.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas8.GasType.GetPropertyValue(strPropName))
            dblUser4_5_6_13_14_15_16_Coefficient(12) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas8.ViscosityCoefficient.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas8.GasType.GetPropertyValue(strPropName))
            dblViscosity(0, 12) = dblUser4_5_6_13_14_15_16_Intercept(12) + dblUser4_5_6_13_14_15_16_Coefficient(12) * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Inspiratory.Value.GetPropertyValue(strPropName)
            dblViscosity(1, 12) = dblUser4_5_6_13_14_15_16_Intercept(12) + dblUser4_5_6_13_14_15_16_Coefficient(12) * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Expiratory.Value.GetPropertyValue(strPropName)

            dblUser4_5_6_13_14_15_16_Intercept(13) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas9.ViscosityIntercept.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas9.GasType.GetPropertyValue(strPropName))
            dblUser4_5_6_13_14_15_16_Coefficient(13) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas9.ViscosityCoefficient.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas9.GasType.GetPropertyValue(strPropName))
            dblViscosity(0, 13) = dblUser4_5_6_13_14_15_16_Intercept(13) + dblUser4_5_6_13_14_15_16_Coefficient(13) * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Inspiratory.Value.GetPropertyValue(strPropName)
            dblViscosity(1, 13) = dblUser4_5_6_13_14_15_16_Intercept(13) + dblUser4_5_6_13_14_15_16_Coefficient(13) * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Expiratory.Value.GetPropertyValue(strPropName)

            dblUser4_5_6_13_14_15_16_Intercept(14) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas10.ViscosityIntercept.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas10.GasType.GetPropertyValue(strPropName))
            dblUser4_5_6_13_14_15_16_Coefficient(14) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas10.ViscosityCoefficient.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas10.GasType.GetPropertyValue(strPropName))
            dblViscosity(0, 14) = dblUser4_5_6_13_14_15_16_Intercept(14) + dblUser4_5_6_13_14_15_16_Coefficient(14) * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Inspiratory.Value.GetPropertyValue(strPropName)
            dblViscosity(1, 14) = dblUser4_5_6_13_14_15_16_Intercept(14) + dblUser4_5_6_13_14_15_16_Coefficient(14) * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Expiratory.Value.GetPropertyValue(strPropName)

            ' *Calculate Pressure of the water vapor Pwv 
            ' The saturation vapor pressure of water is determined using the formula for temperature range (15 -- 40 C) 
            ' convert the barometric pressure  to mmHg
            dblSPH2O = (0.03041 * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Inspiratory.Value.GetPropertyValue(strPropName) * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Inspiratory.Value.GetPropertyValue(strPropName)) + 5.931
            ' Relative humidity is a percentage, so it is divided by 100 and multiplied by the
            ' saturation value 0.03041·T² + 5.931. For example, at 37 degrees: 0.03041 × 1369 +
            ' 5.931 ≈ 47.56, and 100 percent humidity leaves 47.56.
            dblHumidityMassFraction = (_IPreferenceEntity.GasCalculator.Calculator.Settings.Humidity.Inspiratory.Value.GetPropertyValue(strPropName) / 100) * dblSPH2O
            ' Dividing by the fixed 760 turns that pressure into a fraction of one standard
            ' atmosphere. Continuing the example, 47.56 / 760 ≈ 0.0626. The measured barometric
            ' pressure is not used here.
            dblPH2O(0) = (dblHumidityMassFraction) / 760

            ' The expiratory side repeats the calculation with its own temperature and humidity.
            ' dblSPH2O is overwritten, so dblPH2O(0) must already be stored before this line runs.
            ' For example, 25 degrees and 50 percent give (19.006 + 5.931) × 0.5 / 760 ≈ 0.0164.
            dblSPH2O = (0.03041 * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Expiratory.Value.GetPropertyValue(strPropName) * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Expiratory.Value.GetPropertyValue(strPropName)) + 5.931
            dblHumidityMassFraction = (_IPreferenceEntity.GasCalculator.Calculator.Settings.Humidity.Expiratory.Value.GetPropertyValue(strPropName) / 100) * dblSPH2O
            dblPH2O(1) = (dblHumidityMassFraction) / 760

            ' Ewv - temperature in degrees (c)
            dblViscosity(0, 15) = _IPreferenceEntity.GasCalculator.Calculator.WV.ViscosityIntercept + _IPreferenceEntity.GasCalculator.Calculator.WV.ViscosityCoefficient * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Inspiratory.Value.GetPropertyValue(strPropName)
            ' Water-vapour viscosity fills column 15 with the same linear temperature form, using
            ' the WV constants.
            dblViscosity(1, 15) = _IPreferenceEntity.GasCalculator.Calculator.WV.ViscosityIntercept + _IPreferenceEntity.GasCalculator.Calculator.WV.ViscosityCoefficient * _IPreferenceEntity.GasCalculator.Calculator.Settings.Temperature.Expiratory.Value.GetPropertyValue(strPropName)

            'density.

            '1 nitrogen.
            '2 oxygen.
            '3 carbon dioxide.
            '4 nitrous oxide.
            '5 helium.

            ' * Ewv - temperature in degrees (c)
            ' * Pioe - O2 or N2 - pressure in mmHg
            ' * Pwv - pressure of the water vapor gas
            ' n2 - inspiratory

            dblDensity(0, 0) = ((_IPreferenceEntity.GasCalculator.Calculator.N2.Inspiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(0)))
            ' Each dry-gas percentage becomes a fraction and is scaled by (1 − water fraction), so
            ' the vapour takes its share of the total. For example, O2 at 21 percent with a water
            ' fraction of 0.0626 gives 0.21 × 0.9374 ≈ 0.1969. If the dry percentages sum to 100,
            ' these fractions plus the water fraction sum to 1.
            dblDensity(1, 0) = ((_IPreferenceEntity.GasCalculator.Calculator.N2.Expiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(1)))

            dblDensity(0, 1) = ((_IPreferenceEntity.GasCalculator.Calculator.O2.Inspiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(0)))
            dblDensity(1, 1) = ((_IPreferenceEntity.GasCalculator.Calculator.O2.Expiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(1)))

            dblDensity(0, 2) = ((_IPreferenceEntity.GasCalculator.Calculator.CO2.Inspiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(0)))
            dblDensity(1, 2) = ((_IPreferenceEntity.GasCalculator.Calculator.CO2.Expiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(1)))

            dblDensity(0, 3) = ((_IPreferenceEntity.GasCalculator.Calculator.N2O.Inspiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(0)))
            dblDensity(1, 3) = ((_IPreferenceEntity.GasCalculator.Calculator.N2O.Expiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(1)))

            dblDensity(0, 4) = ((_IPreferenceEntity.GasCalculator.Calculator.He.Inspiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(0)))
            dblDensity(1, 4) = ((_IPreferenceEntity.GasCalculator.Calculator.He.Expiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(1)))

            ' Percentages for the custom columns come from Calculator.Custom1 through Custom10.
            ' Their viscosity constants and molecular weights come from CustomGases.UserGas1
            ' through UserGas10, paired only by column number.
            dblDensity(0, 5) = ((_IPreferenceEntity.GasCalculator.Calculator.Custom1.Inspiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(0)))
            dblDensity(1, 5) = ((_IPreferenceEntity.GasCalculator.Calculator.Custom1.Expiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(1)))

            dblDensity(0, 6) = ((_IPreferenceEntity.GasCalculator.Calculator.Custom2.Inspiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(0)))
            dblDensity(1, 6) = ((_IPreferenceEntity.GasCalculator.Calculator.Custom2.Expiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(1)))

            dblDensity(0, 7) = ((_IPreferenceEntity.GasCalculator.Calculator.Custom3.Inspiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(0)))
            dblDensity(1, 7) = ((_IPreferenceEntity.GasCalculator.Calculator.Custom3.Expiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(1)))

            dblDensity(0, 8) = ((_IPreferenceEntity.GasCalculator.Calculator.Custom4.Inspiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(0)))
            dblDensity(1, 8) = ((_IPreferenceEntity.GasCalculator.Calculator.Custom4.Expiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(1)))

            dblDensity(0, 9) = ((_IPreferenceEntity.GasCalculator.Calculator.Custom5.Inspiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(0)))
            dblDensity(1, 9) = ((_IPreferenceEntity.GasCalculator.Calculator.Custom5.Expiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(1)))

            dblDensity(0, 10) = ((_IPreferenceEntity.GasCalculator.Calculator.Custom6.Inspiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(0)))
            dblDensity(1, 10) = ((_IPreferenceEntity.GasCalculator.Calculator.Custom6.Expiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(1)))

            dblDensity(0, 11) = ((_IPreferenceEntity.GasCalculator.Calculator.Custom7.Inspiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(0)))
            dblDensity(1, 11) = ((_IPreferenceEntity.GasCalculator.Calculator.Custom7.Expiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(1)))

            dblDensity(0, 12) = ((_IPreferenceEntity.GasCalculator.Calculator.Custom8.Inspiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(0)))
            dblDensity(1, 12) = ((_IPreferenceEntity.GasCalculator.Calculator.Custom8.Expiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(1)))

            dblDensity(0, 13) = ((_IPreferenceEntity.GasCalculator.Calculator.Custom9.Inspiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(0)))
            dblDensity(1, 13) = ((_IPreferenceEntity.GasCalculator.Calculator.Custom9.Expiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(1)))

            dblDensity(0, 14) = ((_IPreferenceEntity.GasCalculator.Calculator.Custom10.Inspiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(0)))
            dblDensity(1, 14) = ((_IPreferenceEntity.GasCalculator.Calculator.Custom10.Expiratory.Value.GetPropertyValue(strPropName) / 100) * (1 - dblPH2O(1)))


            '  Two-gas constant % Volume ratios
            '   1 nitrogen.
            '   2 oxygen.
            '   3 carbon dioxide.
            '   4 nitrous oxide.
            '   5 helium.

            dblDensity1(0, 0) = dblDensity(0, 0) * Math.Sqrt(_IPreferenceEntity.GasCalculator.Calculator.N2.MolecularWeight) * dblViscosity(0, 0)  'n2
            ' dblDensity2 is fraction × √(molecular weight), and dblDensity1 multiplies that by
            ' the component's viscosity. A negative configured molecular weight makes Math.Sqrt
            ' return NaN, which then spreads into both viscosity results without raising an
            ' exception.
            dblDensity2(0, 0) = dblDensity(0, 0) * Math.Sqrt(_IPreferenceEntity.GasCalculator.Calculator.N2.MolecularWeight)
            dblDensity1(1, 0) = dblDensity(1, 0) * Math.Sqrt(_IPreferenceEntity.GasCalculator.Calculator.N2.MolecularWeight) * dblViscosity(1, 0)  'n2
            dblDensity2(1, 0) = dblDensity(1, 0) * Math.Sqrt(_IPreferenceEntity.GasCalculator.Calculator.N2.MolecularWeight)

            dblDensity1(0, 1) = dblDensity(0, 1) * Math.Sqrt(_IPreferenceEntity.GasCalculator.Calculator.O2.MolecularWeight) * dblViscosity(0, 1) 'O2 
            dblDensity2(0, 1) = dblDensity(0, 1) * Math.Sqrt(_IPreferenceEntity.GasCalculator.Calculator.O2.MolecularWeight)
            dblDensity1(1, 1) = dblDensity(1, 1) * Math.Sqrt(_IPreferenceEntity.GasCalculator.Calculator.O2.MolecularWeight) * dblViscosity(1, 1) 'O2 

            dblDensity2(1, 1) = dblDensity(1, 1) * Math.Sqrt(_IPreferenceEntity.GasCalculator.Calculator.O2.MolecularWeight)

            dblDensity1(0, 2) = dblDensity(0, 2) * Math.Sqrt(_IPreferenceEntity.GasCalculator.Calculator.CO2.MolecularWeight) * dblViscosity(0, 2)  'carbon dioxide
            dblDensity2(0, 2) = dblDensity(0, 2) * Math.Sqrt(_IPreferenceEntity.GasCalculator.Calculator.CO2.MolecularWeight)
            dblDensity1(1, 2) = dblDensity(1, 2) * Math.Sqrt(_IPreferenceEntity.GasCalculator.Calculator.CO2.MolecularWeight) * dblViscosity(1, 2)  'carbon dioxide
            dblDensity2(1, 2) = dblDensity(1, 2) * Math.Sqrt(_IPreferenceEntity.GasCalculator.Calculator.CO2.MolecularWeight)

            dblDensity1(0, 3) = dblDensity(0, 3) * Math.Sqrt(_IPreferenceEntity.GasCalculator.Calculator.N2O.MolecularWeight) * dblViscosity(0, 3)  'nitrous oxide
            dblDensity2(0, 3) = dblDensity(0, 3) * Math.Sqrt(_IPreferenceEntity.GasCalculator.Calculator.N2O.MolecularWeight)
            dblDensity1(1, 3) = dblDensity(1, 3) * Math.Sqrt(_IPreferenceEntity.GasCalculator.Calculator.N2O.MolecularWeight) * dblViscosity(1, 3)  'nitrous oxide
            dblDensity2(1, 3) = dblDensity(1, 3) * Math.Sqrt(_IPreferenceEntity.GasCalculator.Calculator.N2O.MolecularWeight)

            dblDensity1(0, 4) = dblDensity(0, 4) * Math.Sqrt(_IPreferenceEntity.GasCalculator.Calculator.He.MolecularWeight) * dblViscosity(0, 4) 'helium
            dblDensity2(0, 4) = dblDensity(0, 4) * Math.Sqrt(_IPreferenceEntity.GasCalculator.Calculator.He.MolecularWeight)
            dblDensity1(1, 4) = dblDensity(1, 4) * Math.Sqrt(_IPreferenceEntity.GasCalculator.Calculator.He.MolecularWeight) * dblViscosity(1, 4) 'helium
            dblDensity2(1, 4) = dblDensity(1, 4) * Math.Sqrt(_IPreferenceEntity.GasCalculator.Calculator.He.MolecularWeight)


            ' The custom molecular weight is chosen through the same GasType key as the custom
            ' viscosity constants. Changing how that key is resolved affects both results.
            dblMolecularWeightUser(5) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas1.MolecularWeight.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas1.GasType.GetPropertyValue(strPropName))
            dblDensity1(0, 5) = dblDensity(0, 5) * Math.Sqrt(dblMolecularWeightUser(5)) * dblViscosity(0, 5)
            dblDensity2(0, 5) = dblDensity(0, 5) * Math.Sqrt(dblMolecularWeightUser(5))
            dblDensity1(1, 5) = dblDensity(1, 5) * Math.Sqrt(dblMolecularWeightUser(5)) * dblViscosity(1, 5)
            dblDensity2(1, 5) = dblDensity(1, 5) * Math.Sqrt(dblMolecularWeightUser(5))

            dblMolecularWeightUser(6) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas2.MolecularWeight.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas2.GasType.GetPropertyValue(strPropName))
            dblDensity1(0, 6) = dblDensity(0, 6) * Math.Sqrt(dblMolecularWeightUser(6)) * dblViscosity(0, 6)
            dblDensity2(0, 6) = dblDensity(0, 6) * Math.Sqrt(dblMolecularWeightUser(6))
            dblDensity1(1, 6) = dblDensity(1, 6) * Math.Sqrt(dblMolecularWeightUser(6)) * dblViscosity(1, 6)
            dblDensity2(1, 6) = dblDensity(1, 6) * Math.Sqrt(dblMolecularWeightUser(6))

            dblMolecularWeightUser(7) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas3.MolecularWeight.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas3.GasType.GetPropertyValue(strPropName))
            dblDensity1(0, 7) = dblDensity(0, 7) * Math.Sqrt(dblMolecularWeightUser(7)) * dblViscosity(0, 7)
            dblDensity2(0, 7) = dblDensity(0, 7) * Math.Sqrt(dblMolecularWeightUser(7))
            dblDensity1(1, 7) = dblDensity(1, 7) * Math.Sqrt(dblMolecularWeightUser(7)) * dblViscosity(1, 7)
            dblDensity2(1, 7) = dblDensity(1, 7) * Math.Sqrt(dblMolecularWeightUser(7))

            dblMolecularWeightUser(8) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas4.MolecularWeight.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas4.GasType.GetPropertyValue(strPropName))
            dblDensity1(0, 8) = dblDensity(0, 8) * Math.Sqrt(dblMolecularWeightUser(8)) * dblViscosity(0, 8)
            dblDensity2(0, 8) = dblDensity(0, 8) * Math.Sqrt(dblMolecularWeightUser(8))
            dblDensity1(1, 8) = dblDensity(1, 8) * Math.Sqrt(dblMolecularWeightUser(8)) * dblViscosity(1, 8)
            dblDensity2(1, 8) = dblDensity(1, 8) * Math.Sqrt(dblMolecularWeightUser(8))

            dblMolecularWeightUser(9) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas5.MolecularWeight.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas5.GasType.GetPropertyValue(strPropName))
            dblDensity1(0, 9) = dblDensity(0, 9) * Math.Sqrt(dblMolecularWeightUser(9)) * dblViscosity(0, 9)
            dblDensity2(0, 9) = dblDensity(0, 9) * Math.Sqrt(dblMolecularWeightUser(9))
            dblDensity1(1, 9) = dblDensity(1, 9) * Math.Sqrt(dblMolecularWeightUser(9)) * dblViscosity(1, 9)
            dblDensity2(1, 9) = dblDensity(1, 9) * Math.Sqrt(dblMolecularWeightUser(9))

            dblMolecularWeightUser(10) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas6.MolecularWeight.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas6.GasType.GetPropertyValue(strPropName))
            dblDensity1(0, 10) = dblDensity(0, 10) * Math.Sqrt(dblMolecularWeightUser(10)) * dblViscosity(0, 10)
            dblDensity2(0, 10) = dblDensity(0, 10) * Math.Sqrt(dblMolecularWeightUser(10))
            dblDensity1(1, 10) = dblDensity(1, 10) * Math.Sqrt(dblMolecularWeightUser(10)) * dblViscosity(1, 10)
            dblDensity2(1, 10) = dblDensity(1, 10) * Math.Sqrt(dblMolecularWeightUser(10))

            dblMolecularWeightUser(11) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas7.MolecularWeight.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas7.GasType.GetPropertyValue(strPropName))
            dblDensity1(0, 11) = dblDensity(0, 11) * Math.Sqrt(dblMolecularWeightUser(11)) * dblViscosity(0, 11)
            dblDensity2(0, 11) = dblDensity(0, 11) * Math.Sqrt(dblMolecularWeightUser(11))
            dblDensity1(1, 11) = dblDensity(1, 11) * Math.Sqrt(dblMolecularWeightUser(11)) * dblViscosity(1, 11)
            dblDensity2(1, 11) = dblDensity(1, 11) * Math.Sqrt(dblMolecularWeightUser(11))

            dblMolecularWeightUser(12) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas8.MolecularWeight.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas8.GasType.GetPropertyValue(strPropName))
            dblDensity1(0, 12) = dblDensity(0, 12) * Math.Sqrt(dblMolecularWeightUser(12)) * dblViscosity(0, 12)
            dblDensity2(0, 12) = dblDensity(0, 12) * Math.Sqrt(dblMolecularWeightUser(12))
            dblDensity1(1, 12) = dblDensity(1, 12) * Math.Sqrt(dblMolecularWeightUser(12)) * dblViscosity(1, 12)
            dblDensity2(1, 12) = dblDensity(1, 12) * Math.Sqrt(dblMolecularWeightUser(12))

            dblMolecularWeightUser(13) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas9.MolecularWeight.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas9.GasType.GetPropertyValue(strPropName))
            dblDensity1(0, 13) = dblDensity(0, 13) * Math.Sqrt(dblMolecularWeightUser(13)) * dblViscosity(0, 13)
            dblDensity2(0, 13) = dblDensity(0, 13) * Math.Sqrt(dblMolecularWeightUser(13))
            dblDensity1(1, 13) = dblDensity(1, 13) * Math.Sqrt(dblMolecularWeightUser(13)) * dblViscosity(1, 13)
            dblDensity2(1, 13) = dblDensity(1, 13) * Math.Sqrt(dblMolecularWeightUser(13))

            dblMolecularWeightUser(14) = _IPreferenceEntity.GasCalculator.CustomGases.UserGas10.MolecularWeight.Value.GetPropertyValue(_IPreferenceEntity.GasCalculator.CustomGases.UserGas10.GasType.GetPropertyValue(strPropName))
            dblDensity1(0, 14) = dblDensity(0, 14) * Math.Sqrt(dblMolecularWeightUser(14)) * dblViscosity(0, 14)
            dblDensity2(0, 14) = dblDensity(0, 14) * Math.Sqrt(dblMolecularWeightUser(14))
            dblDensity1(1, 14) = dblDensity(1, 14) * Math.Sqrt(dblMolecularWeightUser(14)) * dblViscosity(1, 14)
            dblDensity2(1, 14) = dblDensity(1, 14) * Math.Sqrt(dblMolecularWeightUser(14))

            ' water
            dblDensity1(0, 15) = dblPH2O(0) * Math.Sqrt(_IPreferenceEntity.GasCalculator.Calculator.WV.MolecularWeight) * dblViscosity(0, 15) 'water vapor
            ' Water vapour uses dblPH2O directly as its fraction, since it is the share that was
            ' removed from the dry gases above.
            dblDensity2(0, 15) = dblPH2O(0) * Math.Sqrt(_IPreferenceEntity.GasCalculator.Calculator.WV.MolecularWeight)
            dblDensity1(1, 15) = dblPH2O(1) * Math.Sqrt(_IPreferenceEntity.GasCalculator.Calculator.WV.MolecularWeight) * dblViscosity(1, 15) 'water vapor
            dblDensity2(1, 15) = dblPH2O(1) * Math.Sqrt(_IPreferenceEntity.GasCalculator.Calculator.WV.MolecularWeight)


            ' Two-gas viscosity 10^-5 poise {centipoise(cp)}
            dblNumerator1 = (dblDensity1(0, 0)) + (dblDensity1(0, 1)) + (dblDensity1(0, 2)) + (dblDensity1(0, 3)) + (dblDensity1(0, 4)) + (dblDensity1(0, 5)) + (dblDensity1(0, 6)) + (dblDensity1(0, 7)) + (dblDensity1(0, 8)) + (dblDensity1(0, 9)) + (dblDensity1(0, 10)) + (dblDensity1(0, 11)) + (dblDensity1(0, 12)) + (dblDensity1(0, 13)) + (dblDensity1(0, 14)) + (dblDensity1(0, 15))
            ' The inspiratory viscosity is Σ(x·√M·μ) / Σ(x·√M). For example, two gases with x =
            ' 0.5, M of 4 and 16, and μ of 200 and 100 give (200 + 200) / (1 + 2) ≈ 133.3. Because
            ' both sums carry the same fractions, scaling every fraction by the same factor leaves
            ' the result unchanged.
            dblDenominator = (dblDensity2(0, 0)) + (dblDensity2(0, 1)) + (dblDensity2(0, 2)) + (dblDensity2(0, 3)) + (dblDensity2(0, 4)) + (dblDensity2(0, 5)) + (dblDensity2(0, 6)) + (dblDensity2(0, 7)) + (dblDensity2(0, 8)) + (dblDensity2(0, 9)) + (dblDensity2(0, 10)) + (dblDensity2(0, 11)) + (dblDensity2(0, 12)) + (dblDensity2(0, 13)) + (dblDensity2(0, 14)) + (dblDensity2(0, 15))

            dblNumerator = (dblDensity1(1, 0)) + (dblDensity1(1, 1)) + (dblDensity1(1, 2)) + (dblDensity1(1, 3)) + (dblDensity1(1, 4)) + (dblDensity1(1, 5)) + (dblDensity1(1, 6)) + (dblDensity1(1, 7)) + (dblDensity1(1, 8)) + (dblDensity1(1, 9)) + (dblDensity1(1, 10)) + (dblDensity1(1, 11)) + (dblDensity1(1, 12)) + (dblDensity1(1, 13)) + (dblDensity1(1, 14)) + (dblDensity1(1, 15))
            ' The expiratory sums use row 1 of the same arrays and must stay paired with
            ' dblNumerator in the division further down.
            dblDenominator1 = (dblDensity2(1, 0)) + (dblDensity2(1, 1)) + (dblDensity2(1, 2)) + (dblDensity2(1, 3)) + (dblDensity2(1, 4)) + (dblDensity2(1, 5)) + (dblDensity2(1, 6)) + (dblDensity2(1, 7)) + (dblDensity2(1, 8)) + (dblDensity2(1, 9)) + (dblDensity2(1, 10)) + (dblDensity2(1, 11)) + (dblDensity2(1, 12)) + (dblDensity2(1, 13)) + (dblDensity2(1, 14)) + (dblDensity2(1, 15))

            '  Two-gas constant mole fraction
            '   1 nitrogen.
            '   2 oxygen.
            '   3 carbon dioxide.
            '   4 nitrous oxide.
            '   5 helium.
            dblMolecularWeight(0) = ((dblDensity(0, 0)) * _IPreferenceEntity.GasCalculator.Calculator.N2.MolecularWeight) + ((dblDensity(0, 1) * _IPreferenceEntity.GasCalculator.Calculator.O2.MolecularWeight)) + ((dblDensity(0, 2) * _IPreferenceEntity.GasCalculator.Calculator.CO2.MolecularWeight)) + (dblDensity(0, 3) * _IPreferenceEntity.GasCalculator.Calculator.N2O.MolecularWeight) + (dblDensity(0, 4) * _IPreferenceEntity.GasCalculator.Calculator.He.MolecularWeight) + (dblDensity(0, 5) * dblMolecularWeightUser(5)) + (dblDensity(0, 6) * dblMolecularWeightUser(6)) + (dblDensity(0, 7) * dblMolecularWeightUser(7)) + (dblDensity(0, 8) * dblMolecularWeightUser(8)) + (dblDensity(0, 9) * dblMolecularWeightUser(9)) + (dblDensity(0, 10) * dblMolecularWeightUser(10)) + (dblDensity(0, 11) * dblMolecularWeightUser(11)) + (dblDensity(0, 12) * dblMolecularWeightUser(12)) + (dblDensity(0, 13) * dblMolecularWeightUser(13)) + (dblDensity(0, 14) * dblMolecularWeightUser(14)) + (dblPH2O(0) * _IPreferenceEntity.GasCalculator.Calculator.WV.MolecularWeight)
            ' The mean molecular weight is Σ(x·M) over all 16 components, with water weighted by
            ' dblPH2O. Unlike the viscosity, it is not divided by the sum of fractions, so
            ' percentages that do not total 100 scale it directly. For example, dry gas of 79
            ' percent and 21 percent with M of 28 and 32 gives 22.12 + 6.72 = 28.84.
            dblMolecularWeight(1) = ((dblDensity(1, 0)) * _IPreferenceEntity.GasCalculator.Calculator.N2.MolecularWeight) + ((dblDensity(1, 1) * _IPreferenceEntity.GasCalculator.Calculator.O2.MolecularWeight)) + ((dblDensity(1, 2) * _IPreferenceEntity.GasCalculator.Calculator.CO2.MolecularWeight)) + (dblDensity(1, 3) * _IPreferenceEntity.GasCalculator.Calculator.N2O.MolecularWeight) + (dblDensity(1, 4) * _IPreferenceEntity.GasCalculator.Calculator.He.MolecularWeight) + (dblDensity(1, 5) * dblMolecularWeightUser(5)) + (dblDensity(1, 6) * dblMolecularWeightUser(6)) + (dblDensity(1, 7) * dblMolecularWeightUser(7)) + (dblDensity(1, 8) * dblMolecularWeightUser(8)) + (dblDensity(1, 9) * dblMolecularWeightUser(9)) + (dblDensity(1, 10) * dblMolecularWeightUser(10)) + (dblDensity(1, 11) * dblMolecularWeightUser(11)) + (dblDensity(1, 12) * dblMolecularWeightUser(12)) + (dblDensity(1, 13) * dblMolecularWeightUser(13)) + (dblDensity(1, 14) * dblMolecularWeightUser(14)) + (dblPH2O(1) * _IPreferenceEntity.GasCalculator.Calculator.WV.MolecularWeight)

            ' Double division does not throw. If every fraction is zero, 0/0 is stored as NaN, and
            ' a zero denominator under a non-zero numerator gives Infinity.
            _IPreferenceEntity.GasCalculator.Calculator.Settings.Viscosity.Inspiratory.Value.SetPropertyValue(strPropName) = dblNumerator1 / dblDenominator
            _IPreferenceEntity.GasCalculator.Calculator.Settings.Viscosity.Expiratory.Value.SetPropertyValue(strPropName) = dblNumerator / dblDenominator1

            ' Both molecular weights are stored under the same strPropName as the viscosities, so
            ' each property name keeps its own set of four results.
            _IPreferenceEntity.GasCalculator.Calculator.Settings.MolecularWeight.Inspiratory.Value.SetPropertyValue(strPropName) = dblMolecularWeight(0)
            _IPreferenceEntity.GasCalculator.Calculator.Settings.MolecularWeight.Expiratory.Value.SetPropertyValue(strPropName) = dblMolecularWeight(1)
            ' Returns the same object it was given, now holding the four computed values. Any
            ' caller holding that reference sees the update too.
            Return _IPreferenceEntity

        Catch exGFA As Common.GasFlowAnalyzerException
            ' Same log-then-rethrow handling as the other methods. A failure partway through may
            ' leave some of the four result values already written into the passed object.
            Common.LogClass.LogMessages(Me, "Exception while calculatiing the values of Viscosity and MolecularWeight." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exGFA.StackTrace, Common.EnumMessageType.Error)

            Throw

        Catch exCom As COMException
            Common.LogClass.LogMessages(Me, "Exception while calculatiing the values of Viscosity and MolecularWeight." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & exCom.StackTrace, Common.EnumMessageType.Error)

            Throw

        Catch ex As Exception
            Common.LogClass.LogMessages(Me, "Exception while calculatiing the values of Viscosity and MolecularWeight." & Date.Now.ToString(System.Globalization.CultureInfo.CurrentCulture) & Environment.NewLine & ex.StackTrace, Common.EnumMessageType.Error)

            Throw
        End Try
    End Function
End Class
