''' <summary>
''' Type of message to be logged.
''' </summary>
''' <remarks></remarks>
Public Enum EnumMessageType
    ''' <summary>
    '''   Warning Message.
    ''' </summary>
    ''' <remarks></remarks>
    WarningType = 0
    ''' <summary>
    '''   Exception.
    ''' </summary>
    ''' <remarks></remarks>
    ErrorType = 1
    [Error] = ErrorType
    Err = ErrorType
    Errors = ErrorType
    CommonErrorMessage = ErrorType
    ''' <summary>
    '''   Information.
    ''' </summary>
    ''' <remarks></remarks>
    InformationType = 2
    ''' <summary>
    '''   Holds No option.
    ''' </summary>
    ''' <remarks></remarks>
    None = -1
End Enum
