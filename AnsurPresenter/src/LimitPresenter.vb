' Holds the expected-result limits of one test element as a collection of standards, and supplies
' the dialog, XML load and save, cloning and failure checks that the LimitData base class asks
' for. Initialize or LoadDefaultSetting fills the test-specific DTOs (full breath, leak,
' continuous flow) and the unit preferences, and UpdateDefaultObjects then translates their names
' and resolves their units in place. CreateStandard, and RefreshLimits on a configuration change,
' turn the parameters of the DTO that matches the owner's test id into limits through
' CreateTestLimits and StoreLimit, and SortLimit puts a newly added limit into parameter-id order.
' A Change event from the configuration presenter refreshes every stored standard and sets a flag,
' so the next RefreshScreen from the dialog initializes the dialog again.
Imports Common
Imports System.Text
Imports PlugInDTO
Imports PresenterExceptions = AnsurPresenter

Partial Public Class LimitPresenter
    Inherits AnsurWrapper.LimitData
    Implements IDisposable

    ''' <summary>
    ''' Stored standards. The field is Nothing when there are none, for example before the first
    ''' CreateStandard or after loading an empty element. In that state Save writes an empty
    ''' "ExpectedResult" element and ConfigDataChange skips RefreshLimits.
    ''' </summary>
    Private standardCollection As AnsurTypeLib.IStandardColl
    ''' <summary>
    ''' Set by Initialize. Owner returns it, and CreateDialog, CreateStandard, CreateTestLimits,
    ''' GetId and UpdateDefaultObjects read its TestID. Those methods therefore need Initialize to
    ''' have run with a test element that is not Nothing.
    ''' </summary>
    Private testElementObject As AnsurTypeLib.ITestElement
    Private xmlElement As AnsurTypeLib.IXmlElement
    ''' <summary>
    ''' Holds only the most recent limit built by StoreLimit. Each call replaces it before the
    ''' duplicate-key check, whether or not the limit is then added.
    ''' </summary>
    Private limitObject As AnsurTypeLib.ILimit
    ''' <summary>
    ''' Declared WithEvents so that RefreshScreen raised by the dialog reaches
    ''' expectedSetUpObject_RefreshScreen. CreateDialog creates it at most once per presenter, and
    ''' Dispose disposes it.
    ''' </summary>
    Private WithEvents expectedSetUpObject As PlugInView.frmExpectedResultView
    ''' <summary>
    ''' Declared WithEvents so that its Change event runs ConfigDataChange. Any assignment, directly
    ''' or through the ConfigPresenter property, moves the handler from the old instance to the new
    ''' one.
    ''' </summary>
    Private WithEvents configPresenterObject As ConfigPresenter
    ''' <summary>
    ''' Last standard produced by CreateStandard. Because it is a field, it keeps its value from one
    ''' call to the next.
    ''' </summary>
    Private standardItem As AnsurTypeLib.IStandard
    Private disposedValue As Boolean
    ''' <summary>
    ''' The four DTOs are held as concrete classes, and the interface-typed properties below cast
    ''' into them. Only the DTO that matches the owner's test id is read by the limit-building and
    ''' unit-mapping code.
    ''' </summary>
    Private fullBreath As PlugInDTO.FullBreathParameterTest
    Private leakTestDTOObject As PlugInDTO.LeakTest
    Private continuousFlowTestDTOObject As PlugInDTO.ContinuousFlowTest
    Private preferenceDTOObject As PlugInDTO.Preference
    ''' <summary>
    ''' Created in New and read by Translate. UpdateDefaultObjects declares a local of the same name
    ''' that hides this field inside that method.
    ''' </summary>
    Private commonObject As Common.PlugInConstants
    ''' <summary>
    ''' Default limit value taken from the preferences in CreateTestLimits. Nothing or empty means
    ''' no default, so StoreLimit receives "None". A later call made while no preference DTO is held
    ''' keeps the value from the previous call.
    ''' </summary>
    Private defaultValue As String = ""
    ''' <summary>
    ''' Set by ConfigDataChange and cleared by the next RefreshScreen, so one configuration change
    ''' causes exactly one dialog reinitialization.
    ''' </summary>
    Private flag As Boolean
    Private maxlvLimitView As ansurView.XLimitView
    ''' <summary>
    ''' Created together with the object and used by StoreLimit and CreateTestLimits to get the
    ''' translated text that stands for "None".
    ''' </summary>
    Private commonClassObject As Common.PlugInConstants = New Common.PlugInConstants

    ' Properties defined base class.
    ' Has Dialog
    Public Overrides ReadOnly Property HasDialog() As Boolean
        Get
            ' True tells the host that this limit data has a dialog, which CreateDialog builds.
            Return True
        End Get
    End Property

    ' Results Owner
    Public Overrides ReadOnly Property Owner() As AnsurTypeLib.ITestElement
        Get
            ' Nothing until Initialize has stored a test element, and also Nothing on an object
            ' made by Clone until Initialize is called on it.
            Return testElementObject
        End Get
    End Property

    ' Results X-Ref
    Public Overrides ReadOnly Property Standards() As AnsurTypeLib.IStandardColl
        Get
            ' Returns the field itself, not a copy. A caller that adds to or removes from it
            ' changes this presenter's standards.
            Return standardCollection
        End Get
    End Property

    Public Property FullBreathObject As PlugInDTO.IFullBreathParameterTest
        Get
            Return fullBreath
        End Get
        Set(ByVal value As PlugInDTO.IFullBreathParameterTest)
            ' CType to the concrete DTO class. A value that implements the interface through
            ' another class raises InvalidCastException, and Nothing stores Nothing.
            fullBreath = CType(value, PlugInDTO.FullBreathParameterTest)
        End Set
    End Property

    ''' <summary>
    ''' The setter follows the same casting rule as FullBreathObject.
    ''' </summary>
    Public Property LeakTestObject As PlugInDTO.ILeakTest
        Get
            Return leakTestDTOObject
        End Get
        Set(ByVal value As PlugInDTO.ILeakTest)
            leakTestDTOObject = CType(value, PlugInDTO.LeakTest)
        End Set
    End Property

    ''' <summary>
    ''' The setter follows the same casting rule as FullBreathObject.
    ''' </summary>
    Public Property ContinuousFlowTestObject As PlugInDTO.IContinuousFlowTest
        Get
            Return continuousFlowTestDTOObject
        End Get
        Set(ByVal value As PlugInDTO.IContinuousFlowTest)
            continuousFlowTestDTOObject = CType(value, PlugInDTO.ContinuousFlowTest)
        End Set
    End Property

    ''' <summary>
    ''' The setter follows the same casting rule as FullBreathObject. UpdateDefaultObjects needs
    ''' this value to map units.
    ''' </summary>
    Public Property PreferenceObject As PlugInDTO.IPreference
        Get
            Return preferenceDTOObject
        End Get
        Set(ByVal value As PlugInDTO.IPreference)
            preferenceDTOObject = CType(value, PlugInDTO.Preference)
        End Set
    End Property

    Public Property ConfigPresenter As ConfigPresenter
        Get
            Return configPresenterObject
        End Get
        Set(ByVal value As ConfigPresenter)
            ' The backing field is WithEvents, so this assignment also rewires the Change handler.
            configPresenterObject = value
        End Set
    End Property

    Public Property ExpectedResultObject As PlugInView.frmExpectedResultView
        Get
            Return expectedSetUpObject
        End Get
        Set(ByVal value As PlugInView.frmExpectedResultView)
            ' The backing field is WithEvents, so this assignment also rewires the RefreshScreen
            ' handler.
            expectedSetUpObject = value
        End Set
    End Property

    ' Methods that base class overrides
    ' Create a clone of the class in memory
    Public Overrides Function Clone() As AnsurTypeLib.ILimitData

        Try
            ' The new instance gets its own commonObject from the constructor. CopyCloneData then
            ' gives it the result of Standards.Clone instead of this instance's collection.
            Dim objectStore As LimitPresenter = New LimitPresenter
            objectStore.CopyCloneData(Me)
            ' Only the two counters are copied along with the standards. The DTOs, test element,
            ' dialog and configuration presenter are not copied, so the clone has Owner Nothing
            ' until Initialize is called on it.
            objectStore.limitCounter = limitCounter
            objectStore.count = count
            If objectStore Is Nothing Then
                Throw New Common.GasFlowAnalyzerException("Exception when object storing is nothing.")
            End If
            Return objectStore

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when object is cloned.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when object is cloned.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when object is cloned.", ex.StackTrace)
            Throw
        End Try

    End Function

    ' Limit specific comment
    Public Overrides Function CreateDialog() As AnsurTypeLib.IDialog

        Try
            ' The dialog is created only once. Its creation reads testElementObject.TestID, so
            ' Initialize must have run before the first call.
            If expectedSetUpObject Is Nothing Then
                expectedSetUpObject = New PlugInView.frmExpectedResultView()
                expectedSetUpObject.CreateDialog(testElementObject.TestID)
                expectedSetUpObject.InitializeDialog(Me)
            End If
            If Not expectedSetUpObject Is Nothing Then
                ' Runs on every call, not only after creation, so opening the dialog again reloads
                ' it from this presenter's current standards and DTOs.
                expectedSetUpObject.Initialize(Me)
            Else
                expectedSetUpObject.CustomControl = Nothing
            End If

            Return expectedSetUpObject

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when creating the dialog.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when creating the dialog.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when creating the dialog.", ex.StackTrace)
            Throw
        End Try


    End Function

    ''' <summary>
    ''' Reset to 0 by CreateStandard and increased by one on each StoreLimit call, whether or not
    ''' that call adds its limit. Clone copies it.
    ''' </summary>
    Private limitCounter As Integer
    ''' <summary>
    ''' StoreLimit sets it to 1 when the target standard already has a limit with the same key,
    ''' which stops the new limit from being added. Otherwise StoreLimit leaves it at 0.
    ''' </summary>
    Private count As Integer

    ' Limit specific code
    Public Overrides Function CreateStandard(ByRef alphaName As String, ByRef completeName As String) As AnsurTypeLib.IStandard

        ' Produces the standard named by alphaName and completeName and stores it in
        ' standardCollection. A standard of that name found in the owner's limits is cloned and
        ' then brought up to date with the current parameters. Otherwise a new custom standard is
        ' filled from them. An earlier entry with the same names is replaced, and the standard is
        ' also returned.
        Try

            If Not Owner Is Nothing Then
                ' The owner's standards are searched with Item(0, alphaName, completeName), the
                ' same name lookup that is used below and in FindFailedStandards. A missing
                ' collection gives Nothing, which leads to the new-standard branch.
                standardItem = If(Owner.Limits.Standards Is Nothing, Nothing, Owner.Limits.Standards.Item(0, alphaName, completeName))
                limitCounter = 0
                If Not standardItem Is Nothing Then
                    ' The limits are cleared and added on the object returned by Clone, not on the
                    ' standard that the lookup found.
                    standardItem = standardItem.Clone
                    ' The limits are cleared and rebuilt for continuous flow always, for full
                    ' breath only at exactly 24 limits, and for leak only at exactly 3. Otherwise
                    ' the existing limits stay, and CreateTestLimits only appends keys that are
                    ' not present yet, because StoreLimit skips duplicate keys. Example: a
                    ' full-breath standard with 20 limits keeps those 20 and gains one limit for
                    ' each newly checked parameter.
                    If (Owner.TestID = PlugInConstants.FullBreadthParameterTestId And standardItem.Limits.Count = 24) Or (Owner.TestID = PlugInConstants.LeakTestId And standardItem.Limits.Count = 3) _
                       Or (Owner.TestID = PlugInConstants.ContinuosFlowTestId) Then
                        standardItem.Limits.Clear()
                    End If
                    CreateTestLimits(standardItem)
                Else
                    ' No standard has these names, so a new standard of custom type is created
                    ' with the two names and filled from the current parameters.
                    standardItem = New ansurCore.CStandard
                    standardItem.Initialize(alphaName, completeName, AnsurTypeLib.EStandardType.estStandardCustom)
                    CreateTestLimits(standardItem)
                End If
            End If
            If Not standardItem Is Nothing Then

                If standardCollection Is Nothing Then
                    standardCollection = New ansurCore.CStandardColl
                End If
                ' Removing the old entry first keeps one standard per name pair. The new standard
                ' is then placed by Add, not at the old standard's position.
                If standardCollection.Count > 0 Then
                    ' Remove standard if it already exists
                    Dim iterStandard As AnsurTypeLib.IStandard = standardCollection.Item(0, alphaName, completeName)
                    If Not iterStandard Is Nothing Then
                        standardCollection.Remove(alphaName, completeName)
                    End If
                End If

                standardCollection.Add(standardItem)
            Else
                ' Reached when Owner is Nothing and no earlier call has left a standard in
                ' standardItem. If an earlier standard is held, that earlier standard is stored
                ' and returned instead.
                Throw New Common.GasFlowAnalyzerException("Exception when defining or refreshing standards for the Plug-In.")
            End If

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when defining or refreshing standards for the Plug-In.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when defining or refreshing standards for the Plug-In.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when defining or refreshing standards for the Plug-In.", ex.StackTrace)
            Throw
        End Try

        Return standardItem

    End Function

    ' Limit specific code
    Public Overrides Function FindFailedStandards(ByVal measurement As AnsurTypeLib.IMeasurement, ByVal standardColl As AnsurTypeLib.IStandardColl) As AnsurTypeLib.IStandardColl

        ' Returns the standards in standardColl whose limits fail for one measurement. The result
        ' is Nothing when no standard fails or when standardColl is empty. A Nothing collection or
        ' a Nothing measurement raises GasFlowAnalyzerException, which is logged and rethrown.
        Dim standardCollResult As AnsurTypeLib.IStandardColl
        Dim strKeyValue As String
        Dim dblMeasuredValue As Single
        Dim dblExpectedValue As Single
        Dim standard As AnsurTypeLib.IStandard
        Dim measure As AnsurTypeLib.IMeasurement
        Dim iCount As Integer

        Try

            If Not (standardColl Is Nothing Or measurement Is Nothing) Then

                If standardColl.Count > 0 Then

                    measure = CType(measurement, AnsurTypeLib.IMeasurement)
                    ' The first four characters of the measurement key are the key passed to
                    ' TestLimits, while the full key is checked for length below.
                    strKeyValue = (Left(measure.Key, 4))
                    ' The expected value is the reciprocal of the text after the first colon.
                    ' Example: value "1:2" yields "2" and 1/2 = 0.5. Text with no colon is used
                    ' whole, because IndexOfAny returns -1 and the substring then starts at 0, so
                    ' "4" gives 0.25. For the two placeholder texts the value stays 0. Non-numeric
                    ' text throws InvalidCastException in the implicit conversion.
                    If measure.value <> "*****" AndAlso measure.value <> "----" Then
                        dblExpectedValue = (1 / measure.value.Substring(measure.value.IndexOfAny(":") + 1, measure.value.Length - measure.value.IndexOf(":") - 1))
                    End If

                    ' A preset of "None" counts as 0. Any other preset is converted to Single, and
                    ' text that cannot be converted throws InvalidCastException, which is logged
                    ' and rethrown.
                    If measure.PresetValue = "None" Then
                        dblMeasuredValue = 0
                    Else
                        dblMeasuredValue = CType(measure.PresetValue, Single)
                    End If

                    ' Create standard collection
                    measure = Nothing
                    ' Each call builds a fresh result collection, so no standard is carried over
                    ' from an earlier call.
                    standardCollResult = New ansurCore.CStandardColl

                    ' Initialize measurement object
                    For iCount = 1 To standardColl.Count()

                        ' Create standard
                        standard = Nothing
                        ' Each standard is looked up again by its own names through Item(0, ...).
                        ' The standard that gets tested is whatever that name lookup returns, not
                        ' the item at position iCount.
                        standard = standardColl.Item(0, standardColl.Item(iCount).AlphaName, standardColl.Item(iCount).CompleteName)

                        If Not standard Is Nothing Then
                            ' A standard is collected only when TestLimits reports esResultFail,
                            ' the full key has at least five characters, and the expected value is
                            ' 0. The expected value is 0, for example, when the measured text was
                            ' one of the two placeholder texts. All three operands of And are
                            ' evaluated, so TestLimits runs for every standard found.
                            If standard.TestLimits(strKeyValue, dblExpectedValue, dblMeasuredValue) = AnsurTypeLib.EResultStatus.esResultFail And Len(measurement.Key) >= 5 And dblExpectedValue = 0 Then
                                standardCollResult.Add(standard)
                            End If
                        End If
                    Next

                    ' Define number of fails if exist
                    If standardCollResult.Count = 0 Then
                        ' An empty result becomes Nothing, so callers get Nothing both for "no
                        ' failures" and for an empty input collection.
                        standardCollResult = Nothing
                    End If

                    Return standardCollResult
                Else
                    Return Nothing
                End If
            Else
                ' Both arguments are required. This exception is caught by the handler below,
                ' logged, and rethrown.
                Throw New Common.GasFlowAnalyzerException("Exception when object storing is nothing.")
            End If

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when finding the failed standards in the Plug-In.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when finding the failed standards in the Plug-In.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when finding the failed standards in the Plug-In.", ex.StackTrace)
            Throw
        End Try

    End Function

    ' Not needed to be defined
    Public Overrides Function get_Description() As String

        ' The description is always empty, and set_Description ignores the value passed to it.
        Return ""

    End Function

    Public Overrides Sub Load(ByVal xmlObject As AnsurTypeLib.IXmlElement, ByVal progress As AnsurTypeLib.IProgress)

        Try
            ' Only an "ExpectedResult" element is accepted. Any other tag raises
            ' GasFlowAnalyzerException before the current standards are touched.
            If xmlObject.tagName <> "ExpectedResult" Then
                Throw New Common.GasFlowAnalyzerException("Invalid XML tag present.")
            End If

            ' Loading replaces whatever collection was held before. It does not merge with it.
            standardCollection = New ansurCore.CStandardColl
            standardCollection.Load(xmlObject, progress)
            If standardCollection.Count = 0 Then
                ' An element that holds no standards leaves the field Nothing, the same state as a
                ' freshly built presenter.
                standardCollection = Nothing
            Else
                ' Both loops are 1-based, running over the standards and over each standard's
                ' limits.
                For iCount As Integer = 1 To standardCollection.Count
                    For jCount As Integer = 1 To standardCollection.Item(iCount).Limits.Count
                        If Not standardCollection.Item(iCount).Limits.Item(jCount).Operand(AnsurTypeLib.ELimitValueType.eLimitValueTypeActual) Is Nothing Then
                            ' A limit that has an actual operand and an actual value of 0 gets
                            ' Defined set to False for the actual value. A zero read from XML
                            ' therefore counts as not defined, while limits with no operand are
                            ' left as they are.
                            If standardCollection.Item(iCount).Limits.Item(jCount).value(AnsurTypeLib.ELimitValueType.eLimitValueTypeActual) = 0 Then
                                standardCollection.Item(iCount).Limits.Item(jCount).Defined(AnsurTypeLib.ELimitValueType.eLimitValueTypeActual) = False
                            End If
                        End If
                    Next
                Next
            End If

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when initializing the class.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when initializing the class.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when initializing the class.", ex.StackTrace)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' The standards are saved as the "ExpectedResult" element that Load reads back; without
    ''' standards the element is empty.
    ''' </summary>
    Public Overrides Function Save(ByVal xmlDocument As AnsurTypeLib.IXmlDocument) As AnsurTypeLib.IXmlElement

        Try
            If standardCollection Is Nothing Then
                Return xmlDocument.createElement("ExpectedResult")
            End If
            Return standardCollection.Save(xmlDocument)

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when saving the template.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when saving the template.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when saving the template.", ex.StackTrace)
            Throw
        End Try

    End Function


    Public Overrides Sub PrintReport(ByVal report As AnsurTypeLib.IAnsurReport, ByVal testSetup As AnsurTypeLib.ITestSetup)

        ' Nothing is printed. The Try block is empty, so none of the handlers below can run.
        Try
            ' Not needed to define

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when printing the Test Result.", ex.StackTrace)
            Throw
        End Try

    End Sub

    Public Overrides Sub set_Description(ByRef commentString As String)

        ' Not needed to define

    End Sub

    ''' <summary>
    ''' Does nothing. Limits are rebuilt by CreateStandard and, after a configuration change, by
    ''' RefreshLimits.
    ''' </summary>
    Public Overrides Sub UpdateLimits(ByVal iprLog As AnsurTypeLib.IProgress)

    End Sub

    ''' <summary>
    ''' Must run before CreateDialog, CreateStandard and LoadDefaultSetting, which read the test
    ''' element through Owner or testElementObject. A Nothing argument raises
    ''' GasFlowAnalyzerException, which is logged and rethrown.
    ''' </summary>
    Public Sub Initialize(ByVal testElements As TestElementPresenter)
        Try
            If Not testElements Is Nothing Then
                ' Store the result owner and current measurement item.
                testElementObject = testElements
                ' Configuration is cast to ConfigPresenter, and a different type raises
                ' InvalidCastException. Assigning through the property attaches the Change
                ' handler, so later edits to the test setup run ConfigDataChange.
                ConfigPresenter = CType(testElementObject.Configuration, ConfigPresenter)

                ' Each DTO is taken only when the test element has one, so a Nothing there leaves
                ' any value this presenter already holds.
                If Not testElements.FullBreathObject Is Nothing Then
                    FullBreathObject = testElements.FullBreathObject
                End If

                If Not testElements.LeakTestObject Is Nothing Then
                    LeakTestObject = testElements.LeakTestObject
                End If

                If Not testElements.ContinuousFlowTestObject Is Nothing Then
                    ContinuousFlowTestObject = testElements.ContinuousFlowTestObject
                End If

                If Not testElements.PreferenceEntity Is Nothing Then
                    PreferenceObject = testElements.PreferenceEntity
                End If

            Else
                Throw New Common.GasFlowAnalyzerException("Exception when initializing the class.")
            End If


        Catch ex As GasFlowAnalyzerException
            LogError("Exception when initializing the class.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when initializing the class.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when initializing the class.", ex.StackTrace)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Loads the default setting.
    ''' </summary>
    ''' <param name="configPresenter">The configuration presenter.</param>
    Public Sub LoadDefaultSetting(ByVal configPresenter As ConfigPresenter)
        ' Takes the preference DTO and the DTO for the owner's test id from configPresenter, then
        ' resolves names and units through UpdateDefaultObjects. Owner must be set and
        ' configPresenter must not be Nothing. An unknown test id changes nothing.
        Try
            ' Only the DTO that matches the test id is copied. Values that the configuration
            ' presenter holds as Nothing leave the current ones in place.
            If Owner.TestID = PlugInConstants.FullBreadthParameterTestId Then

                If Not configPresenter.PreferenceObject Is Nothing Then
                    PreferenceObject = configPresenter.PreferenceObject
                End If

                If Not configPresenter.FullBreathObject Is Nothing Then
                    FullBreathObject = configPresenter.FullBreathObject
                End If

            ElseIf Owner.TestID = PlugInConstants.LeakTestId Then

                If Not configPresenter.PreferenceObject Is Nothing Then
                    PreferenceObject = configPresenter.PreferenceObject
                End If

                If Not configPresenter.LeakTestObject Is Nothing Then
                    LeakTestObject = configPresenter.LeakTestObject
                End If


            ElseIf Owner.TestID = PlugInConstants.ContinuosFlowTestId Then

                If Not configPresenter.PreferenceObject Is Nothing Then
                    PreferenceObject = configPresenter.PreferenceObject
                End If

                If Not configPresenter.ContinuousFlowTestObject Is Nothing Then
                    ContinuousFlowTestObject = configPresenter.ContinuousFlowTestObject
                End If
            End If

            ' UpdateDefaultObjects dereferences PreferenceObject in every unit Select Case, so it
            ' runs only when both the preference DTO and the test DTO exist. And evaluates both
            ' null checks, which is harmless here because neither check has side effects.
            If Owner.TestID = PlugInConstants.FullBreadthParameterTestId Then
                If Not PreferenceObject Is Nothing And Not FullBreathObject Is Nothing Then
                    UpdateDefaultObjects()
                End If
            ElseIf Owner.TestID = PlugInConstants.LeakTestId Then
                If Not PreferenceObject Is Nothing And Not LeakTestObject Is Nothing Then
                    UpdateDefaultObjects()
                End If
            ElseIf Owner.TestID = PlugInConstants.ContinuosFlowTestId Then
                If Not PreferenceObject Is Nothing And Not ContinuousFlowTestObject Is Nothing Then
                    UpdateDefaultObjects()
                End If
            End If

        Catch ex As GasFlowAnalyzerException
            LogError("Exception while loading the values in to the controls.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while loading the values in to the controls.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while loading the values in to the controls.", ex.StackTrace)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Updates the default objects.
    ''' </summary>
    Private Sub UpdateDefaultObjects()
        ' Rewrites, in place, the display name, setting text and selected unit of each parameter
        ' in the DTO for the owner's test id. Unit ids that match a preference unit get that
        ' unit's chosen name and id, and any other id gets its own translated text with id 0.
        ' PreferenceObject must not be Nothing, which LoadDefaultSetting checks before calling
        ' this method.
        Dim result As String()
        Dim unit As String = ""
        ' This local hides the field of the same name. It supplies only the translated "None"
        ' text, while Translate keeps using the field.
        Dim commonObject As Common.PlugInConstants
        Dim iCount As Integer
        Try
            commonObject = New Common.PlugInConstants

            If Owner.TestID = PlugInConstants.FullBreadthParameterTestId Then ' Full Breath Test

                If Not FullBreathObject Is Nothing Then

                    For iCount = 0 To FullBreathObject.ParameterSetting.ParameterList.Count - 1
                        ' translate the parameter unit
                        FullBreathObject.ParameterSetting.ParameterList(iCount).DisplayName = Translate(FullBreathObject.ParameterSetting.ParameterList(iCount).DisplayName)

                        ' A "None" setting is replaced by its translated text. CreateTestLimits
                        ' later compares settings with that same translated text to decide that a
                        ' limit gets no operand.
                        If FullBreathObject.ParameterSetting.ParameterList(iCount).Settings = "None" Then
                            FullBreathObject.ParameterSetting.ParameterList(iCount).Settings = commonObject.LanguageSet.Translate("VTPlus", "20211::None")

                        End If

                        ' A parameter whose unit id equals one of the preference unit ids gets
                        ' that unit's selected display name and id. Cases are tried in the listed
                        ' order, so if two preference units share an id, the first listed wins.
                        ' Example: a parameter with the flow unit id receives GetUnitName and
                        ' GetUnitID of FlowUnit.
                        Select Case FullBreathObject.ParameterSetting.ParameterList(iCount).UnitID
                            Case PreferenceObject.UnitSettingsField.FlowUnit.UnitID
                                FullBreathObject.ParameterSetting.ParameterList(iCount).UnitSelected = GetUnitName(PreferenceObject.UnitSettingsField.FlowUnit)
                                FullBreathObject.ParameterSetting.ParameterList(iCount).UnitSelectedID = GetUnitID(PreferenceObject.UnitSettingsField.FlowUnit)

                            Case PreferenceObject.UnitSettingsField.VolumeUnit.UnitID
                                FullBreathObject.ParameterSetting.ParameterList(iCount).UnitSelected = GetUnitName(PreferenceObject.UnitSettingsField.VolumeUnit)
                                FullBreathObject.ParameterSetting.ParameterList(iCount).UnitSelectedID = GetUnitID(PreferenceObject.UnitSettingsField.VolumeUnit)

                            Case PreferenceObject.UnitSettingsField.AirwayPressureUnit.UnitID
                                FullBreathObject.ParameterSetting.ParameterList(iCount).UnitSelected = GetUnitName(PreferenceObject.UnitSettingsField.AirwayPressureUnit)
                                FullBreathObject.ParameterSetting.ParameterList(iCount).UnitSelectedID = GetUnitID(PreferenceObject.UnitSettingsField.AirwayPressureUnit)

                            Case PreferenceObject.UnitSettingsField.LowPressureUnit.UnitID
                                FullBreathObject.ParameterSetting.ParameterList(iCount).UnitSelected = GetUnitName(PreferenceObject.UnitSettingsField.LowPressureUnit)
                                FullBreathObject.ParameterSetting.ParameterList(iCount).UnitSelectedID = GetUnitID(PreferenceObject.UnitSettingsField.LowPressureUnit)

                            Case PreferenceObject.UnitSettingsField.HighPressureUnit.UnitID
                                FullBreathObject.ParameterSetting.ParameterList(iCount).UnitSelected = GetUnitName(PreferenceObject.UnitSettingsField.HighPressureUnit)
                                FullBreathObject.ParameterSetting.ParameterList(iCount).UnitSelectedID = GetUnitID(PreferenceObject.UnitSettingsField.HighPressureUnit)

                            Case PreferenceObject.UnitSettingsField.BarometricPressureUnit.UnitID
                                FullBreathObject.ParameterSetting.ParameterList(iCount).UnitSelected = GetUnitName(PreferenceObject.UnitSettingsField.BarometricPressureUnit)
                                FullBreathObject.ParameterSetting.ParameterList(iCount).UnitSelectedID = GetUnitID(PreferenceObject.UnitSettingsField.BarometricPressureUnit)

                            Case PreferenceObject.UnitSettingsField.IERatioUnit.UnitID
                                FullBreathObject.ParameterSetting.ParameterList(iCount).UnitSelected = GetUnitName(PreferenceObject.UnitSettingsField.IERatioUnit)
                                FullBreathObject.ParameterSetting.ParameterList(iCount).UnitSelectedID = GetUnitID(PreferenceObject.UnitSettingsField.IERatioUnit)

                            Case PreferenceObject.UnitSettingsField.TemperatureUnit.UnitID
                                FullBreathObject.ParameterSetting.ParameterList(iCount).UnitSelected = GetUnitName(PreferenceObject.UnitSettingsField.TemperatureUnit)
                                FullBreathObject.ParameterSetting.ParameterList(iCount).UnitSelectedID = GetUnitID(PreferenceObject.UnitSettingsField.TemperatureUnit)
                            ' Any id that is not a preference unit is shown as its own translated
                            ' text, with selected id 0.
                            Case Else
                                FullBreathObject.ParameterSetting.ParameterList(iCount).UnitSelected = Translate(FullBreathObject.ParameterSetting.ParameterList(iCount).UnitID)
                                FullBreathObject.ParameterSetting.ParameterList(iCount).UnitSelectedID = 0
                        End Select
                    Next
                    ' The standard list gets the same unit mapping as the parameter list, but its
                    ' display names and settings are left as they are.
                    For iCount = 0 To FullBreathObject.ParameterSetting.StandardList.Count - 1
                        Select Case FullBreathObject.ParameterSetting.StandardList(iCount).UnitID

                            Case PreferenceObject.UnitSettingsField.FlowUnit.UnitID
                                FullBreathObject.ParameterSetting.StandardList(iCount).UnitSelected = GetUnitName(PreferenceObject.UnitSettingsField.FlowUnit)
                                FullBreathObject.ParameterSetting.StandardList(iCount).UnitSelectedID = GetUnitID(PreferenceObject.UnitSettingsField.FlowUnit)

                            Case PreferenceObject.UnitSettingsField.VolumeUnit.UnitID
                                FullBreathObject.ParameterSetting.StandardList(iCount).UnitSelected = GetUnitName(PreferenceObject.UnitSettingsField.VolumeUnit)
                                FullBreathObject.ParameterSetting.StandardList(iCount).UnitSelectedID = GetUnitID(PreferenceObject.UnitSettingsField.VolumeUnit)

                            Case PreferenceObject.UnitSettingsField.AirwayPressureUnit.UnitID
                                FullBreathObject.ParameterSetting.StandardList(iCount).UnitSelected = GetUnitName(PreferenceObject.UnitSettingsField.AirwayPressureUnit)
                                FullBreathObject.ParameterSetting.StandardList(iCount).UnitSelectedID = GetUnitID(PreferenceObject.UnitSettingsField.AirwayPressureUnit)

                            Case PreferenceObject.UnitSettingsField.LowPressureUnit.UnitID
                                FullBreathObject.ParameterSetting.StandardList(iCount).UnitSelected = GetUnitName(PreferenceObject.UnitSettingsField.LowPressureUnit)
                                FullBreathObject.ParameterSetting.StandardList(iCount).UnitSelectedID = GetUnitID(PreferenceObject.UnitSettingsField.LowPressureUnit)

                            Case PreferenceObject.UnitSettingsField.HighPressureUnit.UnitID
                                FullBreathObject.ParameterSetting.StandardList(iCount).UnitSelected = GetUnitName(PreferenceObject.UnitSettingsField.HighPressureUnit)
                                FullBreathObject.ParameterSetting.StandardList(iCount).UnitSelectedID = GetUnitID(PreferenceObject.UnitSettingsField.HighPressureUnit)

                            Case PreferenceObject.UnitSettingsField.BarometricPressureUnit.UnitID
                                FullBreathObject.ParameterSetting.StandardList(iCount).UnitSelected = GetUnitName(PreferenceObject.UnitSettingsField.BarometricPressureUnit)
                                FullBreathObject.ParameterSetting.StandardList(iCount).UnitSelectedID = GetUnitID(PreferenceObject.UnitSettingsField.BarometricPressureUnit)

                            Case PreferenceObject.UnitSettingsField.IERatioUnit.UnitID
                                FullBreathObject.ParameterSetting.StandardList(iCount).UnitSelected = GetUnitName(PreferenceObject.UnitSettingsField.IERatioUnit)
                                FullBreathObject.ParameterSetting.StandardList(iCount).UnitSelectedID = GetUnitID(PreferenceObject.UnitSettingsField.IERatioUnit)

                            Case PreferenceObject.UnitSettingsField.TemperatureUnit.UnitID
                                FullBreathObject.ParameterSetting.StandardList(iCount).UnitSelected = GetUnitName(PreferenceObject.UnitSettingsField.TemperatureUnit)
                                FullBreathObject.ParameterSetting.StandardList(iCount).UnitSelectedID = GetUnitID(PreferenceObject.UnitSettingsField.TemperatureUnit)
                            Case Else
                                FullBreathObject.ParameterSetting.StandardList(iCount).UnitSelected = Translate(FullBreathObject.ParameterSetting.StandardList(iCount).UnitID)
                                FullBreathObject.ParameterSetting.StandardList(iCount).UnitSelectedID = 0
                        End Select

                    Next
                End If
            ElseIf Owner.TestID = PlugInConstants.LeakTestId Then ' Leak Test

                If Not LeakTestObject Is Nothing Then

                    ' The leak parameters sit one level deeper, under ParameterDetails. Their unit
                    ' ids are treated as text that may hold several ids.
                    For iCount = 0 To LeakTestObject.ParameterSetting.ParameterList.ParameterDetails.Count - 1
                        ' translate the parameter unit
                        LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(iCount).DisplayName = Translate(LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(iCount).DisplayName)

                        If LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(iCount).Settings = "None" Then
                            LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(iCount).Settings = commonObject.LanguageSet.Translate("VTPlus", "20211::None")
                        End If

                        ' CType turns the one-character string into a one-element Char array for
                        ' Split. A UnitID with no ';' gives a single part, which takes the Select
                        ' Case branch below.
                        result = LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(iCount).UnitID.ToString.Split(CType(";", Char()))


                        ' UnitSelected is written after every part, so the value left after the
                        ' last part is the one that remains. Example: parts "P;Q", neither being
                        ' the airway-pressure id, give Translate("P") and then Translate("P") &
                        ' Translate("Q"). UnitSelectedID is left unchanged unless one part is the
                        ' airway-pressure id.
                        If result.Length > 1 Then
                            unit = ""
                            For i As Integer = 0 To result.Length - 1
                                ' In a list of several ids, the airway-pressure id replaces the
                                ' text built so far with the preferred pressure unit name and sets
                                ' UnitSelectedID to 0. Any other id appends its translated text to
                                ' unit, which starts empty for each parameter.
                                If result(i) = PreferenceObject.UnitSettingsField.AirwayPressureUnit.UnitID Then
                                    unit = GetUnitName(PreferenceObject.UnitSettingsField.AirwayPressureUnit)
                                    LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(iCount).UnitSelectedID = 0
                                Else
                                    unit = unit & (Translate(result(i)))
                                End If
                                LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(iCount).UnitSelected = unit
                            Next
                        Else
                            ' With a single id, only the airway-pressure unit is mapped to the
                            ' preference. Any other id is shown as its translated text with id 0.
                            Select Case result(0)
                                Case PreferenceObject.UnitSettingsField.AirwayPressureUnit.UnitID
                                    LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(iCount).UnitSelected = GetUnitName(PreferenceObject.UnitSettingsField.AirwayPressureUnit)
                                    LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(iCount).UnitSelectedID = GetUnitID(PreferenceObject.UnitSettingsField.AirwayPressureUnit)
                                Case Else
                                    LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(iCount).UnitSelected = Translate(LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(iCount).UnitID)
                                    LeakTestObject.ParameterSetting.ParameterList.ParameterDetails(iCount).UnitSelectedID = 0
                            End Select
                        End If
                    Next
                End If
            ElseIf Owner.TestID = PlugInConstants.ContinuosFlowTestId Then ' ContinuousFlow Test

                If Not ContinuousFlowTestObject Is Nothing Then

                    ' Continuous-flow parameters get the same translation and unit mapping as the
                    ' full-breath parameter list. This DTO has no standard list to map.
                    For iCount = 0 To ContinuousFlowTestObject.ParameterSetting.ParameterList.Count - 1
                        ' translate the parameter unit
                        ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).DisplayName = Translate(ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).DisplayName)

                        If ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).Settings = "None" Then
                            ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).Settings = commonObject.LanguageSet.Translate("VTPlus", "20211::None")
                        End If

                        Select Case ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).UnitID
                            Case PreferenceObject.UnitSettingsField.FlowUnit.UnitID
                                ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).UnitSelected = GetUnitName(PreferenceObject.UnitSettingsField.FlowUnit)
                                ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).UnitSelectedID = GetUnitID(PreferenceObject.UnitSettingsField.FlowUnit)

                            Case PreferenceObject.UnitSettingsField.VolumeUnit.UnitID
                                ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).UnitSelected = GetUnitName(PreferenceObject.UnitSettingsField.VolumeUnit)
                                ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).UnitSelectedID = GetUnitID(PreferenceObject.UnitSettingsField.VolumeUnit)

                            Case PreferenceObject.UnitSettingsField.AirwayPressureUnit.UnitID
                                ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).UnitSelected = GetUnitName(PreferenceObject.UnitSettingsField.AirwayPressureUnit)
                                ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).UnitSelectedID = GetUnitID(PreferenceObject.UnitSettingsField.AirwayPressureUnit)

                            Case PreferenceObject.UnitSettingsField.LowPressureUnit.UnitID
                                ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).UnitSelected = GetUnitName(PreferenceObject.UnitSettingsField.LowPressureUnit)
                                ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).UnitSelectedID = GetUnitID(PreferenceObject.UnitSettingsField.LowPressureUnit)

                            Case PreferenceObject.UnitSettingsField.HighPressureUnit.UnitID
                                ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).UnitSelected = GetUnitName(PreferenceObject.UnitSettingsField.HighPressureUnit)
                                ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).UnitSelectedID = GetUnitID(PreferenceObject.UnitSettingsField.HighPressureUnit)

                            Case PreferenceObject.UnitSettingsField.BarometricPressureUnit.UnitID
                                ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).UnitSelected = GetUnitName(PreferenceObject.UnitSettingsField.BarometricPressureUnit)
                                ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).UnitSelectedID = GetUnitID(PreferenceObject.UnitSettingsField.BarometricPressureUnit)

                            Case PreferenceObject.UnitSettingsField.IERatioUnit.UnitID
                                ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).UnitSelected = GetUnitName(PreferenceObject.UnitSettingsField.IERatioUnit)
                                ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).UnitSelectedID = GetUnitID(PreferenceObject.UnitSettingsField.IERatioUnit)

                            Case PreferenceObject.UnitSettingsField.TemperatureUnit.UnitID
                                ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).UnitSelected = GetUnitName(PreferenceObject.UnitSettingsField.TemperatureUnit)
                                ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).UnitSelectedID = GetUnitID(PreferenceObject.UnitSettingsField.TemperatureUnit)
                            Case Else
                                ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).UnitSelected = Translate(ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).UnitID)
                                ContinuousFlowTestObject.ParameterSetting.ParameterList(iCount).UnitSelectedID = 0
                        End Select
                    Next
                End If
            End If

        Catch ex As GasFlowAnalyzerException
            LogError("Exception while loading the values in to the controls.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while loading the values in to the controls.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while loading the values in to the controls.", ex.StackTrace)
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Gets the unit id.
    ''' </summary>
    ''' <param name="unitObject">The unit object.</param>
    ''' <returns>Return Unit Id</returns>
    Private Function GetUnitID(ByVal unitObject As Object) As Integer

        ' Returns the UnitNameID of the entry in unitObject.UnitName whose id equals
        ' unitObject.SetValue. When none matches it returns 0, because Nothing converts to 0 for
        ' Integer. Example: SetValue 2 with entry ids 1, 2 and 3 returns 2. unitObject is typed
        ' Object, so its members are bound at run time, and a unit without them throws
        ' MissingMemberException.
        Try
            For iCount As Integer = 0 To CInt(unitObject.UnitName.Length - 1)
                If unitObject.SetValue = unitObject.UnitName(iCount).UnitNameID Then
                    Return CInt(unitObject.UnitName(iCount).UnitNameID)
                End If
            Next
            Return Nothing

        Catch ex As GasFlowAnalyzerException
            LogError("Exception while loading the values in to the controls.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while loading the values in to the controls.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while loading the values in to the controls.", ex.StackTrace)
            Throw
        End Try

    End Function
    ''' <summary>
    ''' Gets the name of the unit.
    ''' </summary>
    ''' <param name="unitObject">The unit object.</param>
    ''' <returns>Return UnitName</returns>

    Private Function GetUnitName(ByVal unitObject As Object) As String

        ' Uses the same search as GetUnitID but returns the translated DisplayName of the match.
        ' When no entry matches it returns Nothing, so UpdateDefaultObjects then stores Nothing as
        ' the selected unit name.
        Try
            For iCount As Integer = 0 To CInt(unitObject.UnitName.Length - 1)
                If unitObject.SetValue = unitObject.UnitName(iCount).UnitNameID Then
                    Return Translate(unitObject.UnitName(iCount).DisplayName)
                End If
            Next
            Return Nothing

        Catch ex As GasFlowAnalyzerException
            LogError("Exception while loading the values in to the controls.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception while loading the values in to the controls.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception while loading the values in to the controls.", ex.StackTrace)
            Throw
        End Try

    End Function

    ' Methods and subs specific to this class
    Private Sub CopyCloneData(ByVal initialLimitData As AnsurTypeLib.ILimitData)

        ' Copies only the standards from the source limit data, replacing this instance's
        ' collection. The field is set to Nothing first, so a source with no standards leaves
        ' none. A Nothing source raises GasFlowAnalyzerException, which is logged and rethrown.
        Try
            If (Not initialLimitData Is Nothing) Then

                standardCollection = Nothing
                If Not initialLimitData.Standards Is Nothing Then

                    standardCollection = initialLimitData.Standards.Clone

                    For iCount As Integer = 1 To initialLimitData.Standards.Count

                    Next

                End If
            Else
                Throw New Common.GasFlowAnalyzerException("Exception when object storing is nothing.")
            End If

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when object is cloned.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when object is cloned.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when object is cloned.", ex.StackTrace)
            Throw
        End Try

    End Sub

    ' Refresh standards and limits

    Private Sub RefreshLimits()

        ' Runs over standardCollection with For Each, which needs a collection that is not
        ' Nothing; ConfigDataChange checks this before calling. For each standard,
        ' CreateTestLimits appends limits only for keys that are missing and removes none.
        ' SortLimit then moves the last limit into id order.
        Try
            For Each standard As AnsurTypeLib.IStandard In standardCollection

                ' Refresh standard
                CreateTestLimits(standard)

                ' The limits should be stored based on sort order
                SortLimit(standard)
            Next

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when adding limit to the object.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when adding limit to the object.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when adding limit to the object.", ex.StackTrace)
            Throw
        End Try

    End Sub

    ' Add the limits based on sorting order
    Private Sub SortLimit(ByVal standardObject As AnsurTypeLib.IStandard)

        ' Moves the last limit in front of the first limit whose parameter id is not lower,
        ' keeping the rest in order. Example with ids 1, 3, 5, 2: index 1 adds 1. At index 2, 3 is
        ' not below 2, so 2 is added, the index is stepped back and isDone is set. The repeat of
        ' index 2 adds 3, index 3 adds 5, and index 4, the moved limit, is skipped. The result is
        ' 1, 2, 3, 5. Only the last limit is relocated.
        Try
            Dim isDone As Boolean
            Dim standard As ansurCore.CStandard = New ansurCore.CStandard
            Dim standardTemp As AnsurTypeLib.IStandard
            If standardObject.Limits.Count > 0 Then
                For iCount As Integer = 1 To standardObject.Limits.Count
                    ' Or evaluates both GetId calls even after isDone is True. A last limit whose
                    ' key GetId does not find gets id 0, so it goes to the front unless some id is
                    ' below 0.
                    If GetId(standardObject.Limits.Item(iCount).Key) < GetId(standardObject.Limits.Item(standardObject.Limits.Count).Key) Or isDone = True Then
                        ' On the normal path the last limit is skipped here because the else
                        ' branch has already added it. When no earlier id is at or above the last
                        ' one, the else branch adds it at the last index.
                        If iCount <> standardObject.Limits.Count Then
                            standard.AddLimit2(standardObject.Limits.Item(iCount), 0, 0)
                        End If
                    Else
                        standard.AddLimit2(standardObject.Limits.Item(standardObject.Limits.Count), 0, 0)
                        ' Stepping the loop variable back makes the next pass see the same index
                        ' again. The limit that the moved one displaced is therefore added right
                        ' after it.
                        iCount = iCount - 1
                        isDone = True
                    End If
                Next
                ' The new order is built in a scratch CStandard with AddLimit2. It is then copied
                ' back with AddLimit after Clear, so standardObject ends with the same limits in
                ' the new order.
                standardTemp = standard
                standardObject.Limits.Clear()
                For iCount As Integer = 1 To standardTemp.Limits.Count
                    standardObject.AddLimit(standardTemp.Limits.Item(iCount))
                Next
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when adding limit to the object.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when adding limit to the object.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when adding limit to the object.", ex.StackTrace)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Gets the parameter id that belongs to the key name.
    ''' </summary>
    ''' <param name="keyname">The keyname.</param>
    ''' <returns>The parameter id, or 0 if the key name is not found</returns>
    Private Function GetId(ByVal keyname As String) As Integer
        ' Returns the ParamID of the first parameter whose KeyName equals keyname, searched in the
        ' DTO for the owner's test id. It returns 0 when no key matches or the test id is unknown.
        ' The DTO for that test id must not be Nothing.
        Dim id As Integer
        Try
            Dim lstFullBreath As Collections.ObjectModel.Collection(Of PlugInDTO.FullBreathParameterDetails)
            Dim lstLeakTest As Collections.ObjectModel.Collection(Of PlugInDTO.ParameterDetails)
            Dim lstContinuousFlow As Collections.ObjectModel.Collection(Of PlugInDTO.ContinuousFlowTestParameterSettingParameterDetails)

            If Owner.TestID = PlugInConstants.FullBreadthParameterTestId Then
                lstFullBreath = FullBreathObject.ParameterSetting.ParameterList
                For iCount As Integer = 0 To lstFullBreath.Count - 1
                    If lstFullBreath.Item(iCount).KeyName = keyname Then
                        id = CInt(lstFullBreath.Item(iCount).ParamID)
                        Exit For
                    End If
                Next

            ElseIf Owner.TestID = PlugInConstants.LeakTestId Then
                lstLeakTest = LeakTestObject.ParameterSetting.ParameterList.ParameterDetails
                For iCount As Integer = 0 To lstLeakTest.Count - 1
                    If lstLeakTest.Item(iCount).KeyName = keyname Then
                        id = CInt(lstLeakTest.Item(iCount).ParamID)
                        Exit For
                    End If
                Next

            ElseIf Owner.TestID = PlugInConstants.ContinuosFlowTestId Then
                lstContinuousFlow = ContinuousFlowTestObject.ParameterSetting.ParameterList
                For iCount As Integer = 0 To lstContinuousFlow.Count - 1
                    If lstContinuousFlow.Item(iCount).KeyName = keyname Then
                        id = CInt(lstContinuousFlow.Item(iCount).ParamID)
                        Exit For
                    End If
                Next
            End If
        Catch ex As GasFlowAnalyzerException
            LogError("Exception when adding limit to the object.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when adding limit to the object.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when adding limit to the object.", ex.StackTrace)
            Throw
        End Try
        Return id

    End Function

    ''' <summary>
    ''' Returns the 1-based position of the first limit whose Key equals keyName, or -1 when none
    ''' matches, including for a standard with no limits. When no match is found the loop ends with
    ''' iCount at Count + 1, so the result comes from the found flag, not from the counter.
    ''' </summary>
    Private Function GetLimitIndex(ByVal standardObject As AnsurTypeLib.IStandard, ByVal keyName As String) As Long


        Try
            Dim isIndexFound As Boolean
            Dim limitItem As AnsurTypeLib.ILimit
            Dim iCount As Integer
            For iCount = 1 To standardObject.Limits.Count

                ' Add limit objects
                limitItem = standardObject.Limits.Item(iCount)
                If limitItem.Key = keyName Then
                    isIndexFound = True
                    Exit For
                End If
            Next

            If isIndexFound Then
                Return iCount
            Else
                Return -1
            End If

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when adding limit to the object.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when adding limit to the object.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when adding limit to the object.", ex.StackTrace)
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Builds a limit for key and unit, optionally with an operand and a default value, and adds it
    ''' to standardList unless a limit with the same key is already there. Existing limits are never
    ''' replaced or updated. A Nothing standard raises GasFlowAnalyzerException, which is logged and
    ''' rethrown.
    ''' </summary>
    Private Sub StoreLimit(ByVal standardList As AnsurTypeLib.IStandard, ByVal key As String,
                           ByVal unit As String,
                           Optional ByVal operand As String = Nothing, _
                           Optional ByVal defaultLimitValue As String = "None")


        Try

            ' "None" is first swapped for its translated text, and the check below compares with
            ' the same translation. A caller passing either "None" or the already translated text
            ' therefore gets a limit with no default values.
            If defaultLimitValue = "None" Then
                defaultLimitValue = commonClassObject.LanguageSet.Translate("VTPlus", "20211::None")
            End If
            If Not standardList Is Nothing Then

                ' Create limit
                limitObject = New ansurCore.CLimit
                limitObject.Initialize(key, unit)

                ' Len of Nothing is 0, so when the operand is left out the limit gets no actual
                ' operand.
                If Len(operand) > 0 Then
                    limitObject.Operand(AnsurTypeLib.ELimitValueType.eLimitValueTypeActual) = operand
                End If
                ' Example: a default of "5" sets the actual argument to "5" and the maximum
                ' argument to -5. Text that CDbl cannot convert throws, and the exception is
                ' logged and rethrown before the limit is added.
                If defaultLimitValue <> commonClassObject.LanguageSet.Translate("VTPlus", "20211::None") Then
                    ' values assigned based on user setting
                    limitObject.Argument(AnsurTypeLib.ELimitValueType.eLimitValueTypeActual) = defaultLimitValue
                    limitObject.Argument(AnsurTypeLib.ELimitValueType.eLimitValueTypeMaximum) = -CDbl(defaultLimitValue)
                End If

                limitCounter += 1
                Me.count = 0

                ' Add limit objects
                For iCount As Integer = 1 To standardList.Limits.Count
                    ' Keys are compared as text with the default binary comparison, and the first
                    ' match stops the search.
                    If standardList.Limits.Item(iCount).Key.ToString = limitObject.Key.ToString Then
                        Me.count = 1
                        Exit For
                    End If
                Next

                ' The limit is added only when no limit with the same key was found, which lets
                ' RefreshLimits and CreateStandard call this repeatedly without creating
                ' duplicates.
                If Me.count = 0 Then
                    standardList.AddLimit(limitObject)
                End If

            Else
                Throw New Common.GasFlowAnalyzerException("Exception when object storing is nothing.")
            End If

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when adding limit to the object.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when adding limit to the object.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when adding limit to the object.", ex.StackTrace)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Adds limits to standardList through StoreLimit, one for each parameter in the DTO for the
    ''' owner's test id. Full-breath and continuous-flow parameters are taken only when Checked,
    ''' while leak-test parameters are all taken and never get an operand. testElementObject must be
    ''' set, and an unknown test id raises GasFlowAnalyzerException.
    ''' </summary>
    Private Sub CreateTestLimits(ByVal standardList As AnsurTypeLib.IStandard)
        Try
            Dim iCount As Integer
            Dim allLimits As Object
            If Not testElementObject Is Nothing Then
                If Not preferenceDTOObject Is Nothing Then
                    ' The preference default limit is used unless its None flag is set. When no
                    ' default is used, each StoreLimit call below receives "None" and the limit
                    ' gets no default values.
                    If Not preferenceDTOObject.VentilatorTestSettings.Common.DefaultLimit.None.SetValue Then
                        defaultValue = CStr(preferenceDTOObject.VentilatorTestSettings.Common.DefaultLimit.SetValue)
                    Else
                        defaultValue = Nothing
                    End If
                End If

                If testElementObject.TestID = PlugInConstants.FullBreadthParameterTestId Then             'FullBreath
                    ' allLimits is typed Object, so Item, Checked, KeyName, Settings and
                    ' UnitSelected are resolved at run time on each access.
                    iCount = FullBreathObject.ParameterSetting.ParameterList.Count
                    allLimits = FullBreathObject.ParameterSetting.ParameterList
                    If Not FullBreathObject Is Nothing Then
                        For iIndex As Integer = 0 To iCount - 1
                            If allLimits.Item(iIndex).Checked = True Then
                                ' A setting equal to the translated "None" text, as written by
                                ' UpdateDefaultObjects, gives a limit with no operand. Any other
                                ' setting gives the "X+(X*Y%)" operand.
                                If (allLimits.Item(iIndex).Settings = commonClassObject.LanguageSet.Translate("VTPlus", "20211::None")) Then
                                    If String.IsNullOrEmpty(defaultValue) Then
                                        StoreLimit(standardList, allLimits.Item(iIndex).KeyName, allLimits.Item(iIndex).UnitSelected, , "None")
                                    Else
                                        StoreLimit(standardList, allLimits.Item(iIndex).KeyName, allLimits.Item(iIndex).UnitSelected, , defaultValue)
                                    End If
                                Else
                                    If String.IsNullOrEmpty(defaultValue) Then
                                        StoreLimit(standardList, allLimits.Item(iIndex).KeyName, allLimits.Item(iIndex).UnitSelected, "X+(X*Y%)", "None")
                                    Else
                                        StoreLimit(standardList, allLimits.Item(iIndex).KeyName, allLimits.Item(iIndex).UnitSelected, "X+(X*Y%)", defaultValue)
                                    End If
                                End If
                            End If
                        Next
                    Else
                        Throw New Common.GasFlowAnalyzerException("Exception when creating test limit.")
                    End If

                ElseIf testElementObject.TestID = PlugInConstants.LeakTestId Then             'LeakTest
                    iCount = LeakTestObject.ParameterSetting.ParameterList.ParameterDetails.Count
                    allLimits = LeakTestObject.ParameterSetting.ParameterList.ParameterDetails
                    If Not LeakTestObject Is Nothing Then
                        ' Leak parameters are not filtered by Checked or Settings. Every parameter
                        ' gets a limit with no operand.
                        For iIndex As Integer = 0 To iCount - 1
                            If String.IsNullOrEmpty(defaultValue) Then
                                StoreLimit(standardList, allLimits.Item(iIndex).KeyName, allLimits.Item(iIndex).UnitSelected, , "None")
                            Else
                                StoreLimit(standardList, allLimits.Item(iIndex).KeyName, allLimits.Item(iIndex).UnitSelected, , defaultValue)
                            End If
                        Next
                    Else
                        Throw New Common.GasFlowAnalyzerException("Exception when creating test limit.")
                    End If


                ElseIf testElementObject.TestID = PlugInConstants.ContinuosFlowTestId Then     'Continuous
                    iCount = ContinuousFlowTestObject.ParameterSetting.ParameterList.Count
                    allLimits = ContinuousFlowTestObject.ParameterSetting.ParameterList
                    If Not ContinuousFlowTestObject Is Nothing Then
                        For iIndex As Integer = 0 To iCount - 1
                            If allLimits.Item(iIndex).Checked = True Then
                                If allLimits.Item(iIndex).Settings = commonClassObject.LanguageSet.Translate("VTPlus", "20211::None") Then
                                    If String.IsNullOrEmpty(defaultValue) Then
                                        StoreLimit(standardList, allLimits.Item(iIndex).KeyName, allLimits.Item(iIndex).UnitSelected, , "None")
                                    Else
                                        StoreLimit(standardList, allLimits.Item(iIndex).KeyName, allLimits.Item(iIndex).UnitSelected, , defaultValue)
                                    End If
                                Else
                                    If String.IsNullOrEmpty(defaultValue) Then
                                        StoreLimit(standardList, allLimits.Item(iIndex).KeyName, allLimits.Item(iIndex).UnitSelected, "X+(X*Y%)", "None")
                                    Else
                                        StoreLimit(standardList, allLimits.Item(iIndex).KeyName, allLimits.Item(iIndex).UnitSelected, "X+(X*Y%)", defaultValue)
                                    End If
                                End If
                            End If
                        Next
                    Else
                        Throw New Common.GasFlowAnalyzerException("Exception when creating test limit.")
                    End If
                Else
                    ' A test id that matches none of the three constants stops here without adding
                    ' any limit.
                    Throw New Common.GasFlowAnalyzerException("Invalid test error.")
                End If
            Else
                Throw New Common.GasFlowAnalyzerException("Exception when object storing is nothing.")
            End If

        Catch ex As GasFlowAnalyzerException
            LogError("Exception when creating test limit.", ex.StackTrace)
            Throw
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when creating test limit.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when creating test limit.", ex.StackTrace)
            Throw
        End Try

    End Sub

    ' Write to log file
    Private Sub LogError(ByVal text As String, ByVal exception As String, Optional ByVal messageType As Common.EnumMessageType = Common.EnumMessageType.errorMessage)

        ' Text and stack trace are joined with no separator and logged with this object as the
        ' source. If logging itself fails, the failure is traced and rethrown, and it then
        ' replaces the exception that the calling catch block was about to rethrow.
        Try
            ' Define class object for logging
            Dim messageBuilderObject As System.Text.StringBuilder = New System.Text.StringBuilder()
            messageBuilderObject.Append(text)
            messageBuilderObject.Append(exception)
            Common.LogClass.LogMessages(Me, messageBuilderObject.ToString, messageType)

        Catch ex As Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            Throw
        End Try

    End Sub

    ' Release the owned objects
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)

        ' When disposing, the test element is terminated and the dialog and configuration
        ' presenter are disposed. Because disposedValue is set afterwards, a second call releases
        ' nothing.
        If Not Me.disposedValue Then
            If disposing Then
                ' Release the measurement object
                If Not testElementObject Is Nothing Then
                    testElementObject.Terminate()
                End If
                If Not expectedSetUpObject Is Nothing Then
                    expectedSetUpObject.Dispose()
                End If
                If Not configPresenterObject Is Nothing Then
                    configPresenterObject.Dispose()
                End If
            End If
        End If
        ' Set whether or not disposing is True, so a call with False also blocks later releasing.
        Me.disposedValue = True

    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code. Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        ' Keeps the garbage collector from finalizing this object again after the explicit
        ' Dispose.
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Looks up text in the "VTPlus" section of the language set. It returns Nothing only when
    ''' commonObject is Nothing, which cannot happen after the constructor has run.
    ''' </summary>
    Public Function Translate(ByVal text As String) As String
        Try
            If Not commonObject Is Nothing Then
                Return commonObject.LanguageSet.Translate("VTPlus", text)
            Else
                Return Nothing
            End If
        Catch ex As System.Runtime.InteropServices.COMException
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Exception when loading the user control.", ex.StackTrace)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Initializes the dialog again only when a configuration change is pending, and clears the
    ''' flag first. Refreshes with no pending change do nothing.
    ''' </summary>
    Private Sub expectedSetUpObject_RefreshScreen() Handles expectedSetUpObject.RefreshScreen
        If (flag = True) Then
            flag = False
            If Not expectedSetUpObject Is Nothing Then

                expectedSetUpObject.Initialize(Me)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Forwards every Change event of the current configuration presenter to ConfigDataChange.
    ''' </summary>
    Private Sub configPresenterObject_Change(sender As Object, e As System.EventArgs) _
                Handles configPresenterObject.Change
        ConfigDataChange()
    End Sub

    ''' <summary>
    ''' A changed test setup adds the limits of newly checked parameters to every standard, and
    ''' the expected-results dialog is initialized again on its next refresh.
    ''' </summary>
    Private Sub ConfigDataChange()
        ' RefreshLimits iterates standardCollection, so it is skipped when there are no standards.
        ' The flag is set in either case.
        If Not standardCollection Is Nothing Then
            RefreshLimits()
        End If
        flag = True
    End Sub

    ''' <summary>
    ''' Creates commonObject so that Translate returns translated text. Clone also builds its copy
    ''' through this constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        commonObject = New Common.PlugInConstants
    End Sub

End Class
