''' <summary>
''' Collects the shared constants for printer status work: numeric error codes, cut-mode labels, a
''' buffer size, timeouts, status-type selectors, orientation values and RFID status characters.
''' Each error code is a fixed base plus an offset, so every error value is at least 49153 and none
''' equals PA_ERR_OK. GetReturnCodeString is the only routine here, and it turns some of those error
''' codes into readable text. Callers compare returned values against these names rather than raw
''' numbers.
''' </summary>
Public Module VBMisc
    ' Error Codes
    Public Const PA_ERR_OK As Short = 0 ' Success
    ''' <summary>
    ''' Each error code below is this base plus a fixed offset, so changing the base moves all of
    ''' them together; for example PA_ERR_PARAM1 is 49152 + 6 = 49158.
    ''' </summary>
    Public Const PA_ERR As Integer = &HC000 ' &hC000 = 49152 = 0xC000
    Public Const PA_ERR_BAD_PRINTER_NAME As Integer = PA_ERR + 1
    Public Const PA_ERR_BAD_PORT_NAME As Integer = PA_ERR + 2
    Public Const PA_ERR_SYSTEM As Integer = PA_ERR + 3
    Public Const PA_ERR_VAL_NOT_SET As Integer = PA_ERR + 4
    Public Const PA_ERR_STRING_TOO_LONG As Integer = PA_ERR + 5
    Public Const PA_ERR_PARAM1 As Integer = PA_ERR + 6
    Public Const PA_ERR_PARAM2 As Integer = PA_ERR + 7
    Public Const PA_ERR_PARAM3 As Integer = PA_ERR + 8
    Public Const PA_ERR_PARAM4 As Integer = PA_ERR + 9
    Public Const PA_ERR_NO_PRINTER_CHANGE As Integer = PA_ERR + 10
    Public Const PA_ERR_ACCESS As Integer = PA_ERR + 11
    Public Const PA_ERR_NO_PRINTERS As Integer = PA_ERR + 12
    Public Const PA_ERR_REASSIGN As Integer = PA_ERR + 13
    Public Const PA_ERR_BLOWN_POINTER As Integer = PA_ERR + 14
    Public Const PA_ERR_OS_UNSUPPORTED As Integer = PA_ERR + 15
    Public Const PA_ERR_PORT_BUSY As Integer = PA_ERR + 16
    Public Const PA_ERR_BAD_STAT_GROUP As Integer = PA_ERR + 17
    Public Const PA_ERR_BAD_STAT_FIELD As Integer = PA_ERR + 18
    Public Const PA_ERR_BUFFER_TOO_SMALL As Integer = PA_ERR + 19
    Public Const PA_ERR_INSUFFICIENT_MEM As Integer = PA_ERR + 20
    Public Const PA_ERR_UNKNOWN_PRINTER As Integer = PA_ERR + 21
    Public Const PA_ERR_PORT_HAS_SPOOLED_JOB As Integer = PA_ERR + 22
    Public Const PA_ERR_SHEET_NOT_FOUND As Integer = PA_ERR + 23
    Public Const PA_ERR_BIN_NOT_FOUND As Integer = PA_ERR + 24
    Public Const PA_ERR_PIPE_OPEN_BUSY As Integer = PA_ERR + 25
    Public Const PA_ERR_PIPE_OPEN_FAILED As Integer = PA_ERR + 26
    Public Const PA_ERR_PIPE_TIMEOUT As Integer = PA_ERR + 27
    Public Const PA_ERR_PRINTER_NOT_RESPONDING As Integer = PA_ERR + 28
    Public Const PA_ERR_STATUS_TIMEOUT As Integer = PA_ERR + 29
    ''' <summary>
    ''' No constant uses offset 30, so the sequence jumps from PA_ERR_STATUS_TIMEOUT at +29 to +31
    ''' here.
    ''' </summary>
    Public Const PA_ERR_PRINTER_NOT_READY As Integer = PA_ERR + 31
    Public Const PA_ERR_BIN_FILE_NOT_FOUND As Integer = PA_ERR + 32
    Public Const PA_ERR_BIN_FILE_BAD_EXTENTION As Integer = PA_ERR + 33
    Public Const PA_ERR_CAN_NOT_GET_MODEL As Integer = PA_ERR + 34
    Public Const PA_ERR_STATUS_READ_ERROR As Integer = PA_ERR + 35
    Public Const PA_ERR_INCORRECT_BIN_FILE As Integer = PA_ERR + 36
    Public Const PA_ERR_FLASH_NOT_ENTERED As Integer = PA_ERR + 37
    Public Const PA_ERR_FLASH_BAD_BIN_FILE As Integer = PA_ERR + 38
    Public Const PA_ERR_FLASH_REPROGRAM_FAILED As Integer = PA_ERR + 39
    Public Const PA_ERR_MODEL_NOT_FOUND As Integer = PA_ERR + 40
    Public Const PA_ERR_UNKNOWN_KEY As Integer = PA_ERR + 41

    'Cut mode, by page
    Public Const PA_CUT_ALL As String = "Cut on all pages"
    ''' <summary>
    ''' These cut modes are display strings rather than numbers, so each mode is identified only by
    ''' its exact text.
    ''' </summary>
    Public Const PA_CUT_2ND As String = "Cut every 2nd page"
    Public Const PA_CUT_3RD As String = "Cut every 3rd page"
    Public Const PA_CUT_4TH As String = "Cut every 4th page"
    Public Const PA_CUT_5TH As String = "Cut every 5th page"
    Public Const PA_CUT_LAST As String = "Cut on last page only"
    Public Const PA_NO_CUT As String = "Disable cutting"

    ' Print file size factors
    Public Const PA_MAX_BUFFER_SIZE As Integer = 1024

    ' timeout values
    Public Const DEFAULT_PIPE_TIMEOUT As Integer = 20000  ' 20 seconds
    ''' <summary>
    ''' This has the same value as the pipe timeout but is a separate constant, so either one can be
    ''' tuned without changing the other.
    ''' </summary>
    Public Const DEFAULT_STATUS_TIMEOUT As Integer = 20000

    ' Status types
    Public Const PA_STAT_SHORT As Integer = 0
    ''' <summary>
    ''' The status-type selectors run from 0 to 8 in order with no gaps.
    ''' </summary>
    Public Const PA_STAT_NORMAL As Integer = 1
    Public Const PA_STAT_EXTENDED As Integer = 2
    Public Const PA_STAT_COUNT As Integer = 3
    Public Const PA_STAT_TEMPERATURE As Integer = 4
    Public Const PA_STAT_FORMLENGTH As Integer = 5
    Public Const PA_STAT_COMPLETE As Integer = 6
    Public Const PA_STAT_LAST As Integer = 7
    Public Const PA_STAT_DOC_IN_PROGRESS As Integer = 8

    ' Orientation modes
    Public Const DMORIENT_PORTRAIT As Integer = 1
    Public Const DMORIENT_LANDSCAPE As Integer = 2

    ''' <summary>
    ''' Asc("0") is 48, so subtracting ASCII_ZERO from a digit character's code gives its value; for
    ''' example Asc("5") - 48 = 5.
    ''' </summary>
    Public Const ASCII_ZERO As Integer = Asc("0")

    ' RFID Reader status
    Public Const RFID_READER_NOT_DETERMINED As Integer = Asc("0")
    ''' <summary>
    ''' Reader states are stored as character codes rather than plain digits, so RFID_NO_READER is
    ''' 49, not 1.
    ''' </summary>
    Public Const RFID_NO_READER As Integer = Asc("1")
    Public Const RFID_READER_NON_FUNCTIONAL As Integer = Asc("2")
    Public Const RFID_NO_STOCK As Integer = Asc("3")
    Public Const RFID_TAGLESS_STOCK As Integer = Asc("4")
    Public Const RFID_STOCK_LOADED As Integer = Asc("5")
    Public Const RFID_TAG_READY As Integer = Asc("6")
    Public Const RFID_TAG_FAULTY As Integer = Asc("7")

    ' Special RFID Command Status values for PaLmPipe purposes (error codes in 0 - 9)
    Public Const RFID_SUCCESS As Integer = Asc("0")
    ''' <summary>
    ''' These command status codes reuse the characters "0" to "6", which are 48 to 54, the same as
    ''' the reader states above. A value such as 49 therefore means RFID_BUSY or RFID_NO_READER
    ''' depending on which field it came from.
    ''' </summary>
    Public Const RFID_BUSY As Integer = Asc("1")
    Public Const RFID_FAILURE As Integer = Asc("2")
    Public Const RFID_CANCELLING As Integer = Asc("3")
    Public Const RFID_CANCELLED As Integer = Asc("4")
    Public Const RFID_NO_STATUS As Integer = Asc("5")
    Public Const RFID_INVALID_COMMAND As Integer = Asc("6")

    ''' <summary>
    ''' Returns a fixed message for eleven specific error codes, and any other value reaches Case
    ''' Else. Several codes defined above are not listed here, so they reach Case Else too. For
    ''' example 49152 + 29 = 49181 matches PA_ERR_STATUS_TIMEOUT and gets the timeout advice.
    ''' </summary>
    Public Function GetReturnCodeString(ByVal ErrorCode As Integer) As String
        Select Case ErrorCode
            Case PA_ERR_STATUS_TIMEOUT
                Return "Status timeout - Considering increasing timeout parameter"
            Case PA_ERR_PRINTER_NOT_RESPONDING
                Return "Printer not responding"
            Case PA_ERR_PIPE_TIMEOUT
                Return "Pipe connect timeout"
            Case PA_ERR_PIPE_OPEN_BUSY
                Return "Pipe open busy"
            Case PA_ERR_PIPE_OPEN_FAILED
                Return "Pipe Open Failed"
            Case PA_ERR_PARAM1
                Return "Error with Parameter 1"
            Case PA_ERR_PARAM2
                Return "Error with Parameter 2"
            Case PA_ERR_PARAM3
                Return "Error with Parameter 3"
            Case PA_ERR_PARAM4
                Return "Error with Parameter 4"
            Case PA_ERR_SYSTEM
                Return "Error reading or writing to the pipe/LM"
            Case PA_ERR_UNKNOWN_PRINTER
                Return "LM does not support this function"
            ' Every unlisted value shares this one message, so the text alone does not show which
            ' unlisted code occurred.
            Case Else
                Return "Bad status from LM status read"
        End Select
    End Function

End Module
