''' <summary>
''' Groups the shared record types: operator list, per-point coefficient pairs, the device's
''' settings with its log files, one measurement sample, the sampling state and a frame check
''' result. DeviceInfo_t holds an array of LogFileInfo_t, and each of those nests a
''' LogFileDataInfo_t, so one device value carries every log file's header and settings. These are
''' structures, so assigning one copies its fields, but the Collection and array fields are
''' references and stay shared between copies.
''' </summary>
Module modUserType
    ' User Type definition
    Public Structure OperatorInfo_t
        ''' <summary>
        ''' A Collection field starts as Nothing and has to be created before names are added.
        ''' </summary>
        Dim OperatorNames As Collection
        Dim OperatorRegCount As Short
        Dim LastOperator As String
    End Structure

    Public Structure TempCoefs_t
        ''' <summary>
        ''' Each point pairs a Short point value with two Single coefficients a and b.
        ''' </summary>
        Dim Temp As Short
        Dim a As Single
        Dim b As Single
    End Structure

    Public Structure HumiCoefs_t
        Dim Humi As Short
        Dim a As Single
        Dim b As Single
    End Structure

    ' Terminal info
    Public Structure DeviceInfo_t
        Dim Version As String
        Dim LogFileCount As Integer
        Dim LogInterval As Integer
        Dim LoggingTimerFlag As Boolean
        Dim Logging_DateEnable As Boolean
        Dim LoggingStartTime As DateTime
        Dim LoggingEndTime As DateTime
        Dim LoggingTime As Integer
        Dim LoggingEndSelect As Integer
        Dim LogLedMode As Integer
        Dim Clock As String
        ''' <summary>
        ''' The array starts as Nothing and must be sized with ReDim before any element is used.
        ''' </summary>
        Dim LogFileInfo() As LogFileInfo_t
    End Structure
    ' Log file data type
    Structure LogFileDataInfo_t
        Dim StartDateTime As DateTime
        Dim EndDateTime As DateTime
        ''' <summary>
        ''' The count is a Long even though LOG_DATA_MAX is declared as Integer.
        ''' </summary>
        Dim LogDataCount As Long
        Dim LogInterval As Integer
        Dim LoggingTimerFlag As Boolean
        Dim Logging_DateEnable As Boolean
        Dim LoggingStartDateTime As DateTime
        Dim LoggingEndDateTime As DateTime
        Dim LoggingTime As Integer
        Dim LoggingEndSelect As Integer
        Dim LogLedMode As Integer
        Dim GraphStartDateTime As DateTime
    End Structure

    ' Log file info
    Structure LogFileInfo_t
        Dim FileName As String
        Dim LogFileData As LogFileDataInfo_t
        Dim MeasureLocation As String
        Dim Person As String
        Dim Comment() As String     ' 400byte
    End Structure

    Public Structure MeasureData_t
        Dim MeasureDateTime As DateTime
        Dim Velo As Single
        Dim Temp As Single
        Dim Humi As Single
        ''' <summary>
        ''' Feeds the power-failure column of TITLE_LOG_DATA_ITEM.
        ''' </summary>
        Dim PowerFail As Integer
    End Structure

    Public Enum EnumSampleStatus As Integer
        ''' <summary>
        ''' The first member is 0, so a new, unassigned status reads as mcSAMPLE_NONE.
        ''' </summary>
        mcSAMPLE_NONE
        mcSAMPLE_BUSY
        mcSAMPLE_STOP
        mcSAMPLE_FINISH
        mcSAMPLE_ERROR_STOP
    End Enum

    Public Structure CommFormat_t
        Dim OKFlag As Boolean
        Dim CtrlPos As CtrlPos_t
        Dim Bcc As Short
    End Structure

    Public Structure CtrlPos_t
        ''' <summary>
        ''' Inside this structure, the names STX, ETX and EOT refer to these fields and not to the
        ''' modConst constants with the same names.
        ''' </summary>
        Dim STX As Short
        Dim ETX As Short
        Dim EOT As Short
    End Structure

End Module
