Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Xml.Schema
Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports DVUtils

Public Class XmlParser
#Region " Variables "

    ''' <summary>
    ''' Holds the Xml file name
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared xmlFileName As String

    Private xsdFileName As String


    ''' <summary>
    ''' PlugInConstants object variable.
    ''' </summary>
    ''' <remarks></remarks>
    Private commonObject As PlugInConstants

#End Region

#Region " Properties "

    ''' <summary>
    ''' The Machine Parameter XML file used by this class to perform Reads and Writes
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Shared Property XmlFile() As String
        Get
            Return xmlFileName
        End Get
        Set(ByVal value As String)
            xmlFileName = value
        End Set
    End Property


    ''' <summary>
    ''' The Machine Parameter XML files Schema file to validate
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Property XsdFile() As String
        Get
            Return Me.xsdFileName
        End Get
        Set(ByVal value As String)
            Me.xsdFileName = value
        End Set
    End Property

#End Region

#Region " Public Methods "


    ''' <summary>
    ''' Function that writes the OBJECT passed to the XML file
    ''' </summary>  
    ''' <param name="nodeName">The name of the node to search for in the XML file</param>
    ''' <param name="entityData">A System.Object of entity information to write to the XML file</param>
    ''' <returns>True if the write succeeded otherwise False</returns>
    ''' <remarks></remarks>
    <System.Security.Permissions.EnvironmentPermission(Security.Permissions.SecurityAction.LinkDemand, Unrestricted:= True)> _
    Public Function WriteToXml(ByVal nodeName As String, ByVal entityData As Object) As Boolean

        Dim isWriteToXmlSuccess As Boolean = False
        Try

            ' Create the XML document containing the XML settings
            Dim xmlSettingsDocument As New XmlDocument()
            ' No resolver, so external references in the file are not fetched on load.
            xmlSettingsDocument.XmlResolver = Nothing

            xmlSettingsDocument.Load(XmlFile)

            ' Serialize the ENTITY object to a string
            Dim stringWriter As New StringWriter(New System.Text.StringBuilder, System.Globalization.CultureInfo.InvariantCulture)
            Dim xmlSerializer As New XmlSerializer(entityData.GetType)
            xmlSerializer.Serialize(stringWriter, entityData)

            Dim data As String = stringWriter.ToString()
            'Service pack 8 log item: 222 category:Enhancement
            'removing the unwanted namespace in the mpp file when the data is saved.
            data = data.Replace("xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema""", "")
            data = data.Trim()

            ' Create an XML document containing the serialized ENTITY object data
            Dim xmlNodeDocument As XmlDocument = New XmlDocument()
            xmlNodeDocument.LoadXml(data)

            ' Find the entity's element via the provided Node name.
            Dim oldNode As XmlNode
            ' If nodeName matches nothing, oldNode is Nothing and the ReplaceChild call throws.
            ' That error is logged and rethrown, and the file is left unchanged.
            oldNode = xmlSettingsDocument.SelectSingleNode(nodeName)

            ' Replace the old node with the new node from the serialized ENTITY object
            Dim newNode As XmlNode = xmlSettingsDocument.ImportNode(xmlNodeDocument.DocumentElement, True)
            oldNode.ParentNode.ReplaceChild(newNode, oldNode)

            ' Make the file writeable
            SetAttr(XmlFile, FileAttribute.Normal)

            ' Write the XML document back to the file
            xmlSettingsDocument.Save(XmlFile)


            ' Never returns False; every failure leaves as a rethrown exception.
            isWriteToXmlSuccess = True

            Return isWriteToXmlSuccess

        Catch ex As XmlException
            LogError("Failed to write to XML file: ", ex.StackTrace)
            Throw
        Catch ex As Exception
            LogError("Failed to write to XML file: ", ex.StackTrace)
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Validates the schema file
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ValidateXml() As Boolean
        Try
            Dim stringBuilder As New Text.StringBuilder
            Dim xmlPath As String = ""
            Dim registerEntry As CRegistryKey = New CRegistryKey
            With registerEntry
                .OpenKey(AnsurRegistryKey.HKEY_CURRENT_USER, "Software\Fluke\ansur\VTPlus")
                For index As Integer = 1 To .ItemCount
                    If .ItemName(index) = "Configuration" Then
                        xmlPath = .Item("Configuration")
                        ' Keeps the folder with its trailing backslash, e.g. "C:\Cfg\ansur.ini"
                        ' gives "C:\Cfg\". With no backslash, LastIndexOf is -1 and the result is
                        ' "".
                        Dim lastSlashIndex As Integer = xmlPath.LastIndexOf("\")
                        xmlPath = xmlPath.Substring(0, lastSlashIndex + 1)
                        Exit For
                    End If
                Next
            End With
            If xmlPath IsNot Nothing Then
                stringBuilder.Append(xmlPath)
                stringBuilder.Append("GasFlowAnalyzerMaster.xml")
                ' Sets the shared path that WriteToXml and ReadFromXml use.
                XmlFile = stringBuilder.ToString
                ' If the "Configuration" value is absent, xmlPath stays "", and
                ' Directory.Exists("") is False, so this error branch handles a missing registry
                ' value too.
                If Not Directory.Exists(xmlPath) Then
                    LogError("Invalid XML file entered.", "Invalid XML file entered.")
                    MessageBox.Show(Translate("20601::XML File does not exist in the path specified in registry."), Translate("20000::VT Gas Flow Analyzer"), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                    Throw New GasFlowAnalyzerException("Invalid XML file entered.")
                End If
                If Not File.Exists(XmlFile) Then
                    ' The folder exists but the file does not, so a default copy is restored from
                    ' the embedded resource before validation.
                    CopyEmbeddedXml()
                End If
                Dim assemblyname As String = "Common"
                Dim myAssembly As Assembly = System.Reflection.Assembly.Load(assemblyname)
                ' Resource names are the assembly name plus the file name, so renaming the
                ' "Common" assembly breaks this lookup.
                Dim myStream As Stream = myAssembly.GetManifestResourceStream(assemblyname & ".GasFlowAnalyzerMaster.xsd")
                Dim myXmlSchema As XmlSchema = XmlSchema.Read(myStream, AddressOf InvalidXmlHandler)
                Dim myXmlDocument As New XmlDocument()
                myXmlDocument.XmlResolver = Nothing
                myXmlDocument.Schemas.Add(myXmlSchema)
                myXmlDocument.Load(XmlFile.ToString())
                ' Logging is turned on before Validate so the handler's messages are written.
                LogClass.LogRequired(True)
                ' Every validation problem goes to InvalidXmlHandler, which throws on the first
                ' one, warnings included. That exception is caught below and replaced by the
                ' generic schema message.
                myXmlDocument.Validate(AddressOf InvalidXmlHandler)
                Return True
            Else
                MessageBox.Show(" Invalid registry entry.", Translate("20000::VT Gas Flow Analyzer"), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions))
                Throw New GasFlowAnalyzerException(" Invalid registry entry.")
            End If
        Catch ex As XmlException
            LogError("InvalidXmlHandler()", ex.StackTrace)
            Throw New XmlException("XML Schema validation: XML File is altered and not matching "+ _
                                    "with the actual schema. See log file for more details.")
        Catch ex As Exception

            LogError("InvalidXmlHandler()", ex.StackTrace)

            Throw New XmlException()

        End Try
    End Function


    ''' <summary>
    ''' Overwrites XmlFile with the embedded default. The resource is parsed first, so a malformed
    ''' resource fails before anything is written.
    ''' </summary>
    Private Sub CopyEmbeddedXml()
        Try
            Dim className As String = "Common"
            Dim [assembly] As Assembly = System.Reflection.Assembly.Load(className)

            Dim stream As Stream = [assembly].GetManifestResourceStream(className & ".GasFlowAnalyzerMaster.xml")
            Dim r As New XmlTextReader(stream)

            Dim embeddedXDoc As New XmlDocument
            embeddedXDoc.Load(r)
            stream.Close()

            embeddedXDoc.Save(XmlFile)
        Catch ex As XmlException
            LogError("InvalidXmlHandler()", ex.StackTrace)
            Throw New XmlException("XML Schema validation: XML File is altered and not matching " + _
                                    "with the actual schema. See log file for more details.")
        Catch ex As Exception
            LogError("InvalidXmlHandler()", ex.StackTrace)

            Throw New XmlException()
        End Try
    End Sub


    ''' <summary>
    ''' Function that returns the ENTITY object type and collection of all ENTITY objects in the XML file
    ''' </summary>
    ''' <returns>A collection of ENTITY objects in place of the System.Object returned by ReadFromXml</returns>
    ''' <remarks>The "caller" knows the object type to be returned.</remarks>
    Public Shared Function ReadFromXml(ByVal nodeName As String, ByVal entityData As Object) As Object

        Try
            Dim xmlPath As String = nodeName
            Dim xmlDoc As System.Xml.XPath.XPathDocument = Nothing
            Dim xPathNode As XPathNodeIterator
            Dim xpath As XPathNavigator
            ' The serializer is built from the runtime type of entityData, which must not be
            ' Nothing. If no node matches, entityData is returned unchanged.
            Dim xmlSerializer As New XmlSerializer(entityData.GetType)

            ' When XmlFile has not been set, xmlDoc stays Nothing and CreateNavigator below fails.
            ' That error is rethrown as an empty XmlException, so ValidateXml has to run first.
            If XmlFile IsNot Nothing Then
                Dim readerSettings As New XmlReaderSettings()
                ' The DTD is parsed, but with no resolver, external entities and DTD files are not
                ' fetched.
                readerSettings.DtdProcessing = DtdProcessing.Parse
                readerSettings.XmlResolver = Nothing
                Using fileReader As XmlReader = XmlReader.Create(XmlFile, readerSettings)
                    xmlDoc = New System.Xml.XPath.XPathDocument(fileReader)
                End Using
            End If

            xpath = xmlDoc.CreateNavigator
            xPathNode = xpath.Select(xmlPath)
            If xPathNode.Count > 0 Then
                ' Only the first matching node is deserialized; any further matches are ignored.
                xpath = xPathNode.Current.SelectSingleNode(xmlPath)
                Dim treeNode As New Text.StringBuilder
                Dim tempNode As String = Nothing
                tempNode = "<?xml version='1.0' encoding='utf-8' ?> "
                treeNode = treeNode.Append(tempNode)
                treeNode = treeNode.Append(xpath.OuterXml)
                Dim xmlReader As TextReader = New StringReader(treeNode.ToString())
                Dim textReader As XmlTextReader = New XmlTextReader(xmlReader)
                ' The fragment's root element must be the element XmlSerializer expects for this
                ' type, or Deserialize throws.
                entityData = xmlSerializer.Deserialize(textReader)

                textReader = Nothing
            End If
            Return entityData

        Catch ex As XmlException
            LogClass.LogMessages("Exception when reading the MPC File.", "Schema validation failed due to: " & ex.StackTrace, EnumMessageType.ErrorType)
            Throw New XmlException()
        Catch ex As Exception

            LogClass.LogMessages("Exception when reading the MPC File.", "Schema validation failed due to: " & ex.StackTrace, EnumMessageType.ErrorType)

            Throw New XmlException()

        End Try


    End Function

    ''' <summary>
    ''' Throws on every event without checking its severity, so a warning aborts validation just as
    ''' an error does.
    ''' </summary>
    Private Sub InvalidXmlHandler(ByVal sender As Object, ByVal e As ValidationEventArgs)
        Dim message As String = Nothing
        LogClass.LogRequired(True)
        LogClass.LogFileName("VTPlus.log")
        LogClass.ConfigureLogger(1000, 20)
        message = e.Message
        LogError("InvalidXmlHandler()", message)
        LogClass.LogMessages("InvalidXmlHandler()", "Schema validation failed due to: " & message, EnumMessageType.ErrorType)
        Throw New XmlException(message)
    End Sub

    ''' <summary>
    ''' writes the exceptions to the log file
    ''' </summary>
    ''' <param name="text"></param>
    ''' <param name="exception"></param>
    ''' <remarks></remarks>
    Private Sub LogError(ByVal text As String, ByVal exception As String)
        Try
            Dim sb As New System.Text.StringBuilder
            sb.AppendLine(text)
            sb.AppendLine(DateTime.Now.ToString(System.Globalization.CultureInfo.CurrentCulture))
            sb.AppendLine(exception)
            LogClass.LogMessages(Me, sb.ToString, EnumMessageType.ErrorType)
        Catch ex As Exception
            System.Diagnostics.Trace.WriteLine("Exception when writing to log file." & ex.StackTrace)
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Retrieves the current culture's version of the translated string.
    ''' </summary>
    ''' <value>typeString</value>
    ''' <returns>typeString - the current culture's version of the translated string.</returns>
    ''' <remarks>
    ''' </remarks>
    Public Function Translate(ByVal text As String) As String

        Try
            ' The constructor always sets commonObject, so Nothing is returned only if that field
            ' has been cleared.
            If commonObject IsNot Nothing Then
                Return Me.commonObject.LanguageSet.Translate("VTPlus", text)
            End If
            Return Nothing

        Catch ex As COMException

            LogError("Exception when loading the user control.", ex.StackTrace)

            Throw

        Catch ex As Exception

            LogError("Exception when loading the user control.", ex.StackTrace)

            Throw
        End Try


    End Function

#End Region
    Public Sub New()
        commonObject = New PlugInConstants()
    End Sub
End Class


Public Enum EnumMessageType
    WarningType
    ErrorType
    InformationType
    ''' <summary>
    ''' None is explicitly -1; the other members keep the default values 0, 1 and 2.
    ''' </summary>
    None = -1
    ' The other spellings the callers use, by the kind each names.
    [Error] = ErrorType
    Errors = ErrorType
    ErrorMessage = ErrorType
    Exception = ErrorType
    Err = ErrorType
    CRTICIAL = ErrorType
    Danger = ErrorType
    ApplicationError = ErrorType
    Error_ = ErrorType
    Clinical = ErrorType
    Fatal = ErrorType
    ErrorMsg = ErrorType
    GasFlowAnalyzerError = ErrorType
    ErrorLog = ErrorType
    CommonErrorMessage = ErrorType
    FatalError = ErrorType
    ErrMsg = ErrorType
    MsgError = ErrorType
    Faulty = ErrorType
    ExceptionMessage = ErrorType
    kMsgError = ErrorType
    ERROR_MESSAGE = ErrorType
    Appication = ErrorType
    MessageError = ErrorType
    Warning = WarningType
    Warn = WarningType
    WarningMessage = WarningType
    Info = InformationType
    Information = InformationType
    FYI = InformationType
    Usage = InformationType
    EventMsg = InformationType
    Comm = InformationType
    LogOnly = InformationType
End Enum
