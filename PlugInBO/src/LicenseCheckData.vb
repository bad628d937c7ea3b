Imports System
Imports System.Collections.ObjectModel
Imports System.Runtime.InteropServices
Imports DVUtils
Imports ansurCore
Imports AnsurTypeLib
Imports ansurLng
Imports Common
Imports System.Text
'''''' <summary>
'''''' This class is used to perform the license check process.
'''''' </summary>
'''''' <remarks>param> none
'''''' <revisionHistory/>
'''''' </remarks>
Partial Friend Class LicenseCheckData

'License Check Process Code

'*** Private Variables ***

Private utilityObject As GUtilities
''' <summary>
''' xmlValue is shared by every ReadInfo call, so it only holds the LID attribute that was read
''' last.
''' </summary>
Private xmlValue As String
Private xmlElement As IXmlElement
''' <summary>
''' This collection is rebuilt on each ReadConfigFile call. It also keeps Nothing results, which
''' the returned container skips.
''' </summary>
Private testElementCollection As Collection(Of ITestElement)
''' <summary>
''' LoadXml sets this to the number of child nodes under TemplateData. Nodes that are not
''' TestElement tags are counted too.
''' </summary>
Private plugInTestCount As Integer
Private commonClassObject As Common.PlugInConstants
Private licenseValue As String

'*** Private Properties ***

'''''' <summary>
'''''' This property is used to get and set the XML documnet object
'''''' </summary>
'''''' <param> none 
'''''' <remarks></remarks>
'''''' <revisionHistory/>
Friend Property XMLFileContent() As IXmlElement
    Get
        Return xmlElement
    End Get
    Set(ByVal Value As IXmlElement)
        xmlElement = Value
    End Set
End Property

'''''' <summary>
'''''' This property is used to get or set the plug-in test count taken from file.
'''''' </summary>
'''''' <param> none 
'''''' <remarks></remarks>
'''''' <revisionHistory/>
Friend Property TestCount() As Integer
    Get
        Return plugInTestCount
    End Get
    Set(ByVal Value As Integer)
        plugInTestCount = Value
    End Set
End Property


'''''' <summary>
'''''' This property is used to store the license key.
'''''' </summary>
'''''' <param> none 
'''''' <remarks></remarks>
'''''' <revisionHistory/>
Private Property LicenseKey() As String
    Get
        Return licenseValue
    End Get
    Set(ByVal Value As String)
        licenseValue = Value
    End Set
End Property

'''''' <summary>
'''''' This method is the contructor, where the new instances of the class
'''''' GUtilities and PlugInConstant will be created.
'''''' </summary>
'''''' <param> none 
'''''' <remarks>Exception trapping is enabled to catch exception.</remarks>
'''''' <revisionHistory/>
Public Sub New()
    ' Both helpers are needed by the license and language methods. A failure here is logged
    ' and rethrown, so no partly built instance is returned.
    Try
        utilityObject = New GUtilities
        commonClassObject = New Common.PlugInConstants
    Catch gfaException As Common.GasFlowAnalyzerException
        LogError("Exception when creating new instance of the class.", gfaException.StackTrace)
        Throw
    Catch gfaException As COMException
        LogError("Exception when creating new instance of the class.", gfaException.StackTrace)
        Throw
    Catch gfaException As Exception
        LogError("Exception when creating new instance of the class.", gfaException.StackTrace)
        Throw
    End Try
End Sub

'''''' <summary>
'''''' This method is used to encrypt the VTPlus registry key.
'''''' </summary>
'''''' <param> license - license key value 
'''''' <remarks>Exception trapping is enabled to catch exception.</remarks>
'''''' <revisionHistory/>
Private Sub EncryptLicense(ByVal license As String)
    Try
        ' Len of an empty or Nothing string is 0. In that case LicenseKey keeps its current
        ' value and no conversion is done.
        If Len(license) Then
            ' This uses the same key argument, 6, as DecryptLicense.
            LicenseKey = utilityObject.XorDecryptString(license, 6)
        End If
    Catch gfaException As Common.GasFlowAnalyzerException
        LogError("Exception when encrypting the license key.", gfaException.StackTrace)
        Throw
    Catch gfaException As COMException
        LogError("Exception when encrypting the license key.", gfaException.StackTrace)
        Throw
    Catch gfaException As Exception
        LogError("Exception when encrypting the license key.", gfaException.StackTrace)
        Throw
    End Try
End Sub

'''''' <summary>
'''''' This method is used to decrypt the VTPlus registry key
'''''' </summary>
'''''' <param> license - license key value 
'''''' <remarks>Exception trapping is enabled to catch exception.</remarks>
'''''' <revisionHistory/>
Private Sub DecryptLicense(ByVal license As String)
    Try
        ' This is the same empty-input guard as in EncryptLicense.
        If Len(license) Then
            LicenseKey = utilityObject.XorEncryptString(license, 6)
        End If
    Catch gfaException As Common.GasFlowAnalyzerException
        LogError("Exception when decrypting the license key.", gfaException.StackTrace)
        Throw
    Catch gfaException As COMException
        LogError("Exception when decrypting the license key.", gfaException.StackTrace)
        Throw
    Catch gfaException As Exception
        LogError("Exception when decrypting the license key.", gfaException.StackTrace)
        Throw
    End Try
End Sub

'''''' <summary>
'''''' This method is used to parse the mpc file.
'''''' </summary>
'''''' <param> xmlFileValue - Contains the content of the file.
'''''' testElementData - Contains the content of configuration in file
'''''' </param>
'''''' <returns>Returns the parsed data as ITestElement object.</returns>
'''''' <remarks>Exception trapping is enabled to catch exception.
'''''' This function is called recursively.</remarks>
'''''' <revisionHistory/>
Private Function ParseConfigElement(ByVal xmlFileValue As IXmlElement, ByVal testElementData As ITestElement) As ITestElement
    Dim testElementValue As ITestElement
    Dim testElementChild As ITestElement
    Dim testContainer As ITestContainer
    Dim idValue As Long
    Dim xmlElementValue As IXmlElement
    Dim attributeData As String
    Dim dataCount As Integer
    Try
        testElementValue = Nothing
        testElementValue = testElementData
        'Check the validity of the file
        attributeData = xmlFileValue.getAttribute("ID")
        If Len(attributeData) = 0 Then
            Throw New Common.GasFlowAnalyzerException("User cancelled the license, do not display the plug-In.")
        End If
        'Get ID for each testElement
        idValue = CLng(Val(attributeData))
        If Not testElementValue Is Nothing Then
            ' The same ID is passed for both numeric arguments.
            testElementValue.Initialize("VTPlus", CInt(idValue), CInt(idValue))
        End If
        'Read all the element data stored in file
        ReadElementData(testElementValue, xmlFileValue)
        'Check the test container is null 
        testContainer = TryCast(testElementValue, ITestContainer)
        If Not testContainer Is Nothing Then
            For dataCount = 0 To (xmlFileValue.childNodes.length - 1)
                xmlElementValue = CType(xmlFileValue.childNodes.item(dataCount), IXmlElement)
                ' Child nodes with any other tag name are skipped.
                If xmlElementValue.tagName = "TestElement" Then
                    ' Recursion depth follows the nesting depth of TestElement tags in the
                    ' file.
                    testElementChild = ParseConfigElement(xmlElementValue, testElementData)
                    If Not testElementChild Is Nothing Then
                        ' Children are added in the order they appear in the file.
                        testContainer.Add(testElementChild, Nothing, EElementChildRelation.ecrAfter)
                    End If
                End If
            Next
        End If
        Return testElementValue
    Catch gfaException As Common.GasFlowAnalyzerException
        LogError("Exception when parsing the MPC file content.", gfaException.StackTrace)
        Throw
    Catch gfaException As COMException
        LogError("Exception when parsing the MPC file content.", gfaException.StackTrace)
        Throw
    Catch gfaException As Exception
        LogError("Exception when parsing the MPC file content.", gfaException.StackTrace)
        Throw
    End Try
End Function

'''''' <summary>
'''''' This method is used to read the element data in the file.
'''''' </summary>
'''''' <param> attributeXmlElement - Contains IXmlElement object.</param>
'''''' <returns>Returns the value stored as string.</returns>
'''''' <remarks>Exception trapping is enabled to catch exception.</remarks>
'''''' <revisionHistory/>
Private Function ReadInfo(ByVal attributeXmlElement As IXmlElement) As String
    ' This returns Nothing when the element is Nothing or has no LID attribute. Otherwise the
    ' LID is translated under the "VTPlus" section.
    Try
        If Not (attributeXmlElement Is Nothing) Then
            xmlValue = attributeXmlElement.getAttribute("LID")
            If Len(xmlValue) Then
                Return commonClassObject.LanguageSet.Translate("VTPlus", xmlValue)
            End If
        End If
        Return Nothing
    Catch gfaException As Common.GasFlowAnalyzerException
        LogError("Exception when reading the MPC File.", gfaException.StackTrace)
        Throw
    Catch gfaException As COMException
        LogError("Exception when reading the MPC File.", gfaException.StackTrace)
        Throw
    Catch gfaException As Exception
        LogError("Exception when reading the MPC File.", gfaException.StackTrace)
        Throw
    End Try
End Function

'''''' <summary>
'''''' This method is used to read the element data stored in the file.
'''''' </summary>
'''''' <param> testElementData - the element being built
'''''' xmlFileValue - its TestElement node
'''''' </param>
'''''' <remarks>Exception trapping is enabled to catch exception.
'''''' The node's LID, translated, becomes the element's name.</remarks>
'''''' <revisionHistory/>
Private Sub ReadElementData(ByVal testElementData As ITestElement, ByVal xmlFileValue As IXmlElement)
    Try
        If Not testElementData Is Nothing Then
            testElementData.Info.Name = ReadInfo(xmlFileValue)
        End If
    Catch gfaException As Common.GasFlowAnalyzerException
        LogError("Exception when reading the MPC file content.", gfaException.StackTrace)
        Throw
    Catch gfaException As COMException
        LogError("Exception when reading the MPC file content.", gfaException.StackTrace)
        Throw
    Catch gfaException As Exception
        LogError("Exception when reading the MPC file content.", gfaException.StackTrace)
        Throw
    End Try
End Sub

'''''' <summary>
'''''' This method is used to log the exceptions.
'''''' </summary>
'''''' <param> text - text to be logged
'''''' exception - used to log exception
'''''' messageType - used to identify the type of exception
'''''' </param>
'''''' <remarks>Exception trapping is enabled to catch exception.</remarks>
'''''' <revisionHistory/>
Private Sub LogError(ByVal text As String, ByVal exception As String, Optional ByVal messageType As Common.EnumMessageType = EnumMessageType.Information)
    ' messageType defaults to Information, and no caller in this class passes another value.
    ' The stack trace text is appended directly after the message with no separator.
    Try
        Dim build As New System.Text.StringBuilder
        build.Append(text)
        build.Append(exception)
        LogClass.LogMessages(Me, build.ToString, messageType)
    Catch gfaException As Exception
        LogError("Exception when writing to log file.", gfaException.StackTrace)
        Throw
    End Try
End Sub

'''''' <summary>
'''''' This method is used to validate the license key.
'''''' </summary>
'''''' <param> none 
'''''' <returns>Returns the license status.</returns>
'''''' <remarks>Exception trapping is enabled to catch exception.</remarks>
'''''' <revisionHistory/>
Friend Function ValidateLicense() As EAnsurLicenseStatus
    ' The license is read from the registry, converted and validated. The registry is written
    ' back only for a partial result.
    Try
        Dim registrationObj As GRegistration = New GRegistration
        Dim key As CRegistryKey = New CRegistryKey
        'HKEY_LOCAL_MACHINE
        key.OpenKey(&H80000002, "Software\Selmetra\ansur\VTPlus")
        Dim index As Integer
        ' ItemName is indexed from 1 to ItemCount. If there is no "License" value, LicenseKey
        ' keeps its previous value, which is Nothing on the first call.
        For index = 1 To (key.ItemCount)
            If key.ItemName(index) = "License" Then
                LicenseKey = CStr(key("License"))
            End If
        Next
        'DecryptLicense the registry key value
        DecryptLicense(LicenseKey)
        Dim pluginName As String
        ' The name passed for validation is translated, so it follows the current language
        ' set.
        pluginName = commonClassObject.LanguageSet.Translate("VTPlus", "20000::VT Gas Flow Analyzer")
        Dim status As EAnsurLicenseStatus
        status = registrationObj.ValidateLicense("VTGasFlowAnalyzer", pluginName, LicenseKey)
        ' Only elsValidPartial rewrites the registry value. The key is converted back before
        ' it is written, so the registry keeps its stored form.
        If status = ansurCore.EAnsurLicenseStatus.elsValidPartial Then
            EncryptLicense(LicenseKey)
            key("License") = LicenseKey
        End If

        ' An invalid license is reported only through the returned status, not by an
        ' exception.
        Return status
    Catch gfaException As Common.GasFlowAnalyzerException
        LogError("Exception when validating the license key.", gfaException.StackTrace)
        Throw
    Catch gfaException As COMException
        LogError("Exception when validating the license key.", gfaException.StackTrace)
        Throw
    Catch gfaException As Exception
        LogError("Exception when validating the license key.", gfaException.StackTrace)
        Throw
    End Try
End Function

'''''' <summary>
'''''' This method is used to load the given xml file.
'''''' </summary>
'''''' <param> fileName - path of the mpc file.</param>
'''''' <remarks>Exception trapping is enabled to catch exception.</remarks>
'''''' <revisionHistory/>
Friend Sub LoadXml(ByVal fileName As String)
    'Object for ansurCore.GMetronXML 
    Dim gMetronXMLObject As GMetronXML
    Dim iXmlElementTemplateData As IXmlElement
    'Object for AnsurTypeLib.IXmlDocument 
    Dim iXmlDocumentTemplateData As IXmlDocument
    Dim iXmlMetronFileTemplateData As IXmlMetronFile
    Try
        gMetronXMLObject = New GMetronXML
        iXmlMetronFileTemplateData = gMetronXMLObject.CreateMetronFile
        'Function when loading the file to control the user exception
        Try
            ' A load error with this Err.Number is ignored and processing continues. Any other
            ' load error becomes a GasFlowAnalyzerException.
            iXmlMetronFileTemplateData.Load(fileName)
        Catch exceptionValue As Exception
            If Err.Number = -2147185971 Then
                'User canceled the file, do not display the plug-in.
            Else
                Throw New Common.GasFlowAnalyzerException("Exception when loading XML file.")
            End If
        End Try
        iXmlDocumentTemplateData = iXmlMetronFileTemplateData
        ' Only the first TemplateData element is used.
        iXmlElementTemplateData = iXmlDocumentTemplateData.documentElement.FindFirst("TemplateData", CType(False, Object))
        ' A missing TemplateData raises GasFlowAnalyzerException. An empty one raises
        ' OperationCanceledException instead, so callers can tell the two cases apart.
        If iXmlElementTemplateData Is Nothing Then
            Throw New GasFlowAnalyzerException("Exception when object storing is nothing.")
        End If
        If Not iXmlElementTemplateData.hasChildNodes Then
            Throw New OperationCanceledException()
        End If
        ' This count includes every child node, so ReadConfigFile also visits nodes that are
        ' not TestElement tags.
        TestCount = iXmlElementTemplateData.childNodes.length
        ' These properties are set only after all checks pass, so a failed load leaves the
        ' previous TestCount and content unchanged.
        XMLFileContent = iXmlElementTemplateData
    Catch nullException As NullReferenceException
        ' Every catch logs the error and rethrows the original exception, keeping its type.
        LogError("Exception when loading XML file.", nullException.StackTrace)
        Throw
    Catch canceledException As OperationCanceledException
        LogError("Exception when loading XML file.", canceledException.StackTrace)
        Throw
    Catch gfaException As Common.GasFlowAnalyzerException
        LogError("Exception when loading XML file.", gfaException.StackTrace)
        Throw
    Catch gfaException As COMException
        LogError("Exception when loading XML file.", gfaException.StackTrace)
        Throw
    Catch gfaException As Exception
        LogError("Exception when loading XML file.", gfaException.StackTrace)
        Throw
    End Try
End Sub

'''''' <summary>
'''''' This method is used to read the test elements from the loaded file.
'''''' </summary>
'''''' <param> testElementData - contains the object for TestElement object
'''''' </param>
'''''' <remarks>Exception trapping is enabled to catch exception.</remarks>
'''''' <revisionHistory/>
Friend Function ReadConfigFile(ByVal testElementData As Collection(Of ITestElement)) As ansurCore.CTestContainer
    Dim testElementObject As ITestElement
    Dim testElementValue As ITestElement
    Dim ixeIn As IXmlElement
    Dim testContainerValue As ansurCore.CTestContainer
    Try
        ' LoadXml must have succeeded first. Otherwise XMLFileContent is Nothing and the loop
        ' throws NullReferenceException.
        testContainerValue = New ansurCore.CTestContainer
        testElementCollection = New Collection(Of ITestElement)
        ' Iterate all the content in the file
        For count As Integer = 0 To (TestCount - 1)
            ixeIn = CType(XMLFileContent.childNodes.item(count), IXmlElement)
            ' check whether its a valid xml content
            If ixeIn.tagName = "TestElement" Then
                ' testElementData is indexed by child node position, not by the count of
                ' TestElement tags, so it needs at least TestCount items. For example, with a
                ' whitespace node at 0 and TestElements at 1 and 2, items 1 and 2 are used. A
                ' shorter collection throws ArgumentOutOfRangeException.
                testElementObject = testElementData.Item(count)
                testElementValue = ParseConfigElement(ixeIn, testElementObject)
                ' Nothing results are still added here, even though the container below skips
                ' them.
                testElementCollection.Add(testElementValue)
                If Not testElementValue Is Nothing Then
                    testContainerValue.Add(testElementValue, Nothing, 1)
                End If
            End If
        Next
        Return testContainerValue
    Catch gfaException As Common.GasFlowAnalyzerException
        LogError("Exception when reading the MPC File.", gfaException.StackTrace)
        Throw
    Catch gfaException As COMException
        LogError("Exception when reading the MPC File.", gfaException.StackTrace)
        Throw
    Catch gfaException As Exception
        LogError("Exception when reading the MPC File.", gfaException.StackTrace)
        Throw
    End Try
End Function
End Class
