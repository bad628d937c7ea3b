Imports log4net
Imports log4net.Config
Imports log4net.Layout
Imports log4net.Appender
Imports DVUtils
''' <summary>
''' to check logger file name and  logging is required or not.
''' </summary>
''' <remarks></remarks>
Public NotInheritable Class LogClass
    ''' <summary>
    ''' 
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared logObject As log4net.ILog
    ''' <summary>
    ''' 
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared message As EnumMessageType
    ''' <summary>
    '''   get or set the message type.
    ''' </summary>
    ''' <value></value>
    ''' <returns>Returns the message type.</returns>
    ''' <remarks></remarks>
    Public Shared Property MessageType() As EnumMessageType
        Get
            Return message
        End Get
        Set(ByVal value As EnumMessageType)
            ' Shared, so one value serves the whole process. LogMessages takes its type from its
            ' own argument and never reads this.
            message = value
        End Set
    End Property

    ''' <summary>
    ''' logging result is required or not.
    ''' </summary>
    ''' <remarks>
    ''' Its taken as a variable
    ''' </remarks>
    Public Shared LoggingRequired As Boolean

    '''<summary>
    '''  A file name variable holds the logger file name.
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared LoggingFileName As String

    ''' <summary>
    ''' Variable for xml configuration.
    ''' </summary>
    ''' <remarks></remarks>
    Private Shared logConfiguration As logInfo
    ''' <summary>
    ''' Constructor of the class . set the logger configuration 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub New()
        If Int16.Parse(message.ToString(), 
            System.Globalization.CultureInfo.InvariantCulture) <> 0 Then
            DOMConfigurator.Configure()
            message = EnumMessageType.InformationType
        End If
    End Sub

    ''' <summary>
    '''   method reads the logger name 
    ''' </summary>
    ''' <param name="methodObject">Holds the logger class name</param>
    ''' <remarks></remarks>
    Public Shared Sub ClassName(ByVal methodObject As Object)
        Try
            ' A Nothing sender leaves the previously chosen logger in place. If no logger was ever
            ' chosen, logObject stays Nothing and the write in LogMessages throws.
            If Not methodObject Is Nothing Then
                ' Clears the nested diagnostic context of the current thread, so any context
                ' pushed by callers is dropped on every log call.
                NDC.Clear()
                Dim loggerName As String = methodObject.ToString()
                ' The logger is named by the sender's ToString, which for most objects is the
                ' type's full name. log4net returns the same logger for the same name.
                logObject = LogManager.GetLogger(loggerName)
            End If
        Catch ex As Exception
            ' Rethrows the original exception with its stack trace unchanged.
            Throw
        End Try
    End Sub

    ''' <summary>
    '''   method writes messages to logger file .
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="textMessage"></param>
    ''' <param name="messType"></param>
    ''' <remarks></remarks>
    Public Shared Sub LogMessages(ByVal sender As Object, ByVal textMessage As String, ByVal messType As EnumMessageType)
        Try
            ' Frame 0 is this method and frame 1 its caller, so the entry names the caller's
            ' caller. With fewer than three frames GetFrame returns Nothing and GetMethod throws.
            ' Inlined methods have no frame of their own and can shift the result. The stack walk
            ' runs even when logging is off.
            Dim methodBase As Reflection.MethodBase = (New System.Diagnostics.StackTrace()).GetFrame(2).GetMethod()
            If LoggingRequired Then
                Dim callingMethodName As New System.Text.StringBuilder()
                Dim textMsg As New System.Text.StringBuilder()
                ' Each message type has its own block, so None or an undefined value writes
                ' nothing. An entry is four lines: class, method, labelled text and time.
                If messType = EnumMessageType.InformationType Then
                    ClassName(sender)
                    callingMethodName.Append("Class Name: ")
                    callingMethodName.AppendLine(methodBase.ReflectedType.FullName)
                    callingMethodName.Append("Method Name: ")
                    callingMethodName.AppendLine(methodBase.Name)
                    callingMethodName.Append("Information: ")
                    callingMethodName.AppendLine(textMessage)
                    callingMethodName.Append("Time: ")
                    ' Local time in the invariant pattern MM/dd/yyyy HH:mm:ss, so the text does
                    ' not depend on the machine's regional settings.
                    callingMethodName.AppendLine(DateTime.Now.ToString(Globalization.CultureInfo.InvariantCulture))
                    logObject.Info(callingMethodName.ToString())
                End If

                If messType = EnumMessageType.WarningType Then
                    ClassName(sender)
                    callingMethodName.Append("Class Name: ")
                    callingMethodName.AppendLine(methodBase.ReflectedType.FullName)
                    callingMethodName.Append("Method Name: ")
                    callingMethodName.AppendLine(methodBase.Name)
                    callingMethodName.Append("Warning: ")
                    callingMethodName.AppendLine(textMessage)
                    callingMethodName.Append("Time: ")
                    callingMethodName.AppendLine(DateTime.Now.ToString(Globalization.CultureInfo.InvariantCulture))
                    ' Warnings are written at Info level, so a level threshold cannot tell them
                    ' apart from information entries; only the "Warning:" label does.
                    logObject.Info(callingMethodName.ToString())
                End If

                If messType = EnumMessageType.ErrorType Then
                    ClassName(sender)
                    callingMethodName.Append("Class Name: ")
                    callingMethodName.AppendLine(methodBase.ReflectedType.FullName)
                    callingMethodName.Append("Method Name: ")
                    callingMethodName.AppendLine(methodBase.Name)
                    callingMethodName.Append("Exception: ")
                    callingMethodName.AppendLine(textMessage)
                    callingMethodName.Append("Time: ")
                    callingMethodName.AppendLine(DateTime.Now.ToString(Globalization.CultureInfo.InvariantCulture))
                    ' Errors are written at Error level.
                    logObject.Error(callingMethodName.ToString())
                End If
            End If

        Catch ex As Exception
            Throw
        End Try
    End Sub


    ''' <summary>
    '''   method sets the logger file details.
    ''' </summary>
    ''' <param name="FirmwareLogSize">logger file size</param>
    ''' <param name="backupSize">logger file backup size</param>
    ''' <remarks></remarks>
    Public Shared Sub ConfigureLogger(ByVal FirmwareLogSize As Integer, ByVal backupSize As Integer)
        ' Set LoggingRequired before calling this. Each call adds another appender to the root
        ' logger, so a second call writes every entry twice.
        If LoggingRequired Then
            Dim rootLogger As log4net.Repository.Hierarchy.Logger =
                CType(LogManager.GetLoggerRepository, log4net.Repository.Hierarchy.Hierarchy).Root
            rootLogger.AddAppender(GetFileAppender(FirmwareLogSize, backupSize))
            rootLogger.Repository.Configured = True
        End If
    End Sub

    ''' <summary>
    '''   method sets the logger file details, it reads log size and back up size from registry.
    ''' </summary>
    ''' <param name="FirmwareLogSize">logger File Size</param>
    ''' <param name="backupSize">logger file backup Size</param>
    ''' <returns>returns object type FileAppender.</returns>
    ''' <remarks></remarks>
    Private Shared Function GetFileAppender(ByVal FirmwareLogSize As Integer, ByVal backupSize As Integer) _
        As FileAppender
        ' The appender is always created. With logging off it is returned without a file name and
        ' without activation.
        Dim apndFile As RollingFileAppender = New RollingFileAppender
        Dim configurationNew As String = ""
        If LoggingRequired Then
            apndFile.Name = "File"
            apndFile.AppendToFile = True
            apndFile.RollingStyle = RollingFileAppender.RollingMode.Size
            ' Number of rolled files kept beside the active one; for example, 20 gives at most 21
            ' files. log4net treats 0 as no backups and a negative value as no limit.
            apndFile.MaxSizeRollBackups = backupSize
            ' Size in bytes: a value of 1000 rolls the file at about 1000 bytes.
            apndFile.MaxFileSize = FirmwareLogSize
            Dim oCRegistryKey As CRegistryKey = New CRegistryKeyClass
            ' Open gas analyzer plugin registry group.
            oCRegistryKey.OpenKey(CRegistryKey.ENUM_ROOT_KEY_TYPE.HKEY_LOCAL_MACHINE, 
                                  PlugInConstants.PlugInPath)
            Dim registryCount As Integer
            ' Item indexes are taken to run from 1 to ItemCount.
            For registryCount = 1 To oCRegistryKey.ItemCount
                If oCRegistryKey.ItemName(registryCount) = "Configuration" Then
                    Dim firmPath As Integer
                    configurationNew = oCRegistryKey.Item("Configuration")
                    firmPath = configurationNew.LastIndexOf(
                        PlugInConstants.BackSlashDelimiter)
                    ' Keeps the directory up to and including the last backslash:
                    ' "C:\Data\Config.xml" becomes "C:\Data\". A value without a backslash gives
                    ' LastIndexOf -1 and so an empty string, the same result as a missing
                    ' Configuration value.
                    configurationNew = configurationNew.Substring(0, firmPath + 1)
                    Exit For
                End If
            Next
            ' LogFileName starts with a forward slash, giving for example
            ' "C:\Data\/GasFlowAnalyzer.log"; Windows accepts the mixed separators. With an empty
            ' directory the path is just "/GasFlowAnalyzer.log".
            apndFile.File = configurationNew & PlugInConstants.LogFileName
            ' Entries always go to this one name, and rolled files take numbered suffixes such as
            ' .1 and .2.
            apndFile.StaticLogFileName = True
            ' A PatternLayout with no pattern writes only the message and a newline. The class,
            ' method and time therefore come only from the text LogMessages builds.
            apndFile.Layout = New PatternLayout()
            ' Must follow all the property settings above: it applies them and opens the file.
            apndFile.ActivateOptions()
        End If
        Return apndFile
    End Function
    End Class
