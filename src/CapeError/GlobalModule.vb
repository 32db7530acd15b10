' Holds module-wide constants for the module name, logging switches and log file name.
Namespace CapeError
Module GlobalModule
    Public Const MODULE_NAME As String = "CapeError"
    Public Const LOGGING As Boolean = False
    Public Const LOGGING_TMP As Boolean = False
    Public Const LOG_FILENAME As String = "CapeError"
End Module
End Namespace
