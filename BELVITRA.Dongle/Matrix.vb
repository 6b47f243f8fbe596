''' <summary>
''' Gathers the interop declarations for the native Matrix32.dll dongle library together with data
''' the dongle code shares: a structure filled by the extended search, VIN header and length
''' constants, exception message templates and a table of master id strings. The Declare functions
''' hold no state on the managed side, and most of the Dongle_ functions name their target by both a
''' dongle number and a port value. Declare without a charset modifier marshals String parameters as
''' ANSI. The message templates carry a placeholder token that a caller swaps for an error number
''' when building exception text.
''' </summary>
Friend Class Matrix

#Region "External functions"

    ''' Initialize Matrix API
    Friend Declare Function Init_MatrixAPI Lib "Matrix32.dll" () As Short

    ''' Release Matrix API
    Friend Declare Function Release_MatrixAPI Lib "Matrix32.dll" () As Short

    ''' Get API version
    Friend Declare Function GetVersionAPI Lib "Matrix32.dll" () As Integer

    ''' Get current Matrix driver version
    Friend Declare Function GetVersionDRV Lib "Matrix32.dll" () As Integer

    ''' Get version of Matrix driver for USB-Dongles
    Friend Declare Function GetVersionDRV_USB Lib "Matrix32.dll" () As Integer

    ''' Deactivate access to the printer while the Matrix dongle is addressed
    Friend Declare Function PausePrinterActivity Lib "Matrix32.dll" () As Short

    ''' Reactivate access to the printer
    Friend Declare Function ResumePrinterActivity Lib "Matrix32.dll" () As Short

    ''' Get parallel port address
    Friend Declare Function GetPortAdr Lib "Matrix32.dll" (ByVal DNG_Port As Short) As Short

    ''' Function for a simple search for a Matrix dongle
    Friend Declare Function Dongle_Find Lib "Matrix32.dll" () As Short

    ''' Extended search for Matrix dongles
    Friend Declare Function Dongle_FindEx Lib "Matrix32.dll" (ByRef xBuffer As DNGINFO) As Short

    ''' Count dongles at a specific port
    Friend Declare Function Dongle_Count Lib "Matrix32.dll" (ByVal DNG_Port As Short) As Short

    ''' Read the version of the dongle
    Friend Declare Function Dongle_Version Lib "Matrix32.dll" (ByVal DNG_Nummer As Short, ByVal DNG_Port As Short) As Integer

    ''' Determine the model of the dongle
    Friend Declare Function Dongle_Model Lib "Matrix32.dll" (ByVal DNG_Nummer As Short, ByVal DNG_Port As Short) As Short

    ''' Determine size of the dongle memory
    Friend Declare Function Dongle_MemSize Lib "Matrix32.dll" (ByVal DNG_Nummer As Short, ByVal DNG_Port As Short) As Short

    ''' Read contents of the dongle memory cell
    Friend Declare Function Dongle_ReadData Lib "Matrix32.dll" (ByVal UserCode As Integer, ByRef DataIn As Integer, ByVal MaxVar As Short, ByVal DNG_Nummer As Short, ByVal DNG_Port As Short) As Short

    ''' Read contents of the dongle memory cell at a specified position
    Friend Declare Function Dongle_ReadDataEx Lib "Matrix32.dll" (ByVal UserCode As Integer, ByRef DataIn As Integer, ByVal Fpos As Short, ByVal MaxVar As Short, ByVal DNG_Nummer As Short, ByVal DNG_Port As Short) As Short

    ''' Write content to dongle memory cell
    Friend Declare Function Dongle_WriteData Lib "Matrix32.dll" (ByVal UserCode As Integer, ByRef DataOut As Integer, ByVal MaxVar As Short, ByVal DNG_Nummer As Short, ByVal DNG_Port As Short) As Short

    ''' Write content to dongle memory cell at a specified position
    Friend Declare Function Dongle_WriteDataEx Lib "Matrix32.dll" (ByVal UserCode As Integer, ByRef DataOut As Integer, ByVal Fpos As Short, ByVal MaxVar As Short, ByVal DNG_Nummer As Short, ByVal DNG_Port As Short) As Short

    ''' Write dongle key flags
    Friend Declare Function Dongle_WriteKey Lib "Matrix32.dll" (ByVal UserCode As Integer, ByRef KeyData As Integer, ByVal DNG_Nummer As Short, ByVal DNG_Port As Short) As Short

    ''' Read the serial number of the dongle
    Friend Declare Function Dongle_ReadSerNr Lib "Matrix32.dll" (ByVal UserCode As Integer, ByVal DNG_Nummer As Short, ByVal DNG_Port As Short) As Integer

    ''' Encrypt a data block with the dongle key
    Friend Declare Function Dongle_EncryptData Lib "Matrix32.dll" (ByVal UserCode As Integer, ByRef DataBlock As Integer, ByVal DNG_Nummer As Short, ByVal DNG_Port As Short) As Short

    ''' Decrypt a data block with the dongle key
    Friend Declare Function Dongle_DecryptData Lib "Matrix32.dll" (ByVal UserCode As Integer, ByRef DataBlock As Integer, ByVal DNG_Nummer As Short, ByVal DNG_Port As Short) As Short

    ''' Set access values for MatrixNET connection
    Friend Declare Function SetConfig_MatrixNet Lib "Matrix32.dll" (ByVal nAccess As Short, ByVal nFile As String) As Short

    ''' Log in to the server
    Friend Declare Function LogIn_MatrixNet Lib "Matrix32.dll" (ByVal UserCode As Integer, ByVal AppSlot As Short, ByVal DNG_Nr As Short) As Short

    ''' Log out from the server
    Friend Declare Function LogOut_MatrixNet Lib "Matrix32.dll" (ByVal UserCode As Integer, ByVal AppSlot As Short, ByVal DNG_Nr As Short) As Short

    ''' Determine key flag of the dongle
    Friend Declare Function Dongle_GetKeyFlag Lib "Matrix32.dll" (ByVal UserCode As Integer, ByVal DNG_Nummer As Short, ByVal DNG_Port As Short) As Short

#End Region

#Region "Structures"

    ''' <summary>
    ''' Passed ByRef to Dongle_FindEx, so the native side writes into it; a VB Structure has
    ''' sequential layout, and these three Short fields in this order form the 6-byte block the
    ''' library sees, so adding, reordering or retyping a field changes what native code reads and
    ''' writes.
    ''' </summary>
    Friend Structure DNGINFO
        Public LPT_Nr As Short
        ''' <summary>
        ''' Held as a signed 16-bit value, so an address of &amp;H8000 or above reads back as a
        ''' negative number.
        ''' </summary>
        Public LPT_Adr As Short
        ''' <summary>
        ''' Filled in by Dongle_FindEx in the same call as the two port fields.
        ''' </summary>
        Public DNG_Cnt As Short
    End Structure

#End Region

#Region "Constants"

    ''' <summary>
    ''' A length of zero, for data that carries no header at all.
    ''' </summary>
    Friend Const NoHeaderLength As Integer = 0
    ''' <summary>
    ''' One null character, so Len(NewVinHeader) is 1.
    ''' </summary>
    Friend Const NewVinHeader As String = Chr(0)
    ''' <summary>
    ''' Must stay equal to Len(NewVinHeader); changing the header text without this value leaves the
    ''' two disagreeing.
    ''' </summary>
    Friend Const NewVinHeaderLength As Integer = 1

    ''' <summary>
    ''' &amp;HB is 11 characters.
    ''' </summary>
    Friend Const NewVinLength As Integer = &HB

#End Region

#Region "Exception messages"

    ''' <summary>
    ''' Token embedded in most of the messages below; a caller gets the final text by replacing it,
    ''' e.g. Replace(ExMsg_CountingDongleFailed, PlaceHolder_ErrorNumber, "-3") gives "Counting
    ''' dongle failed, error number -3!".
    ''' </summary>
    Friend Const PlaceHolder_ErrorNumber As String = "<ERRORNUMBER>"
    ''' <summary>
    ''' The concatenation happens at compile time, so each template holds the literal token text;
    ''' changing PlaceHolder_ErrorNumber changes every template that uses it at once.
    ''' </summary>
    Friend Const ExMsg_InitAccessDongleFailed As String = "Initialize access to the dongle failed, error number " & PlaceHolder_ErrorNumber & "!"
    Friend Const ExMsg_CountingDongleFailed As String = "Counting dongle failed, error number " & PlaceHolder_ErrorNumber & "!"
    Friend Const ExMsg_ReadSerialNumberFailed As String = "Read serial number failed, error number " & PlaceHolder_ErrorNumber & "!"
    Friend Const ExMsg_GetMemSizeFailed As String = "Get memory size failed, error number " & PlaceHolder_ErrorNumber & "!"
    Friend Const ExMsg_GetKeyFlagFailed As String = "Get key flag failed, error number " & PlaceHolder_ErrorNumber & "!"
    Friend Const ExMsg_WritingKeyFailed As String = "Write key failed, error number " & PlaceHolder_ErrorNumber & "!"
    ''' <summary>
    ''' Reading and writing each have a plain and a Range message, just as the declarations have
    ''' plain and Ex functions that differ by the Fpos start position.
    ''' </summary>
    Friend Const ExMsg_WritingDongleFailed As String = "Writing in the dongle failed, error number " & PlaceHolder_ErrorNumber & "!"
    Friend Const ExMsg_RangeWritingDongleFailed As String = "Range writing in the dongle failed, error number " & PlaceHolder_ErrorNumber & "!"
    Friend Const ExMsg_ReadingDongleFailed As String = "Reading from the dongle failed, error number " & PlaceHolder_ErrorNumber & "!"
    Friend Const ExMsg_RangeReadingDongleFailed As String = "Range reading from the dongle failed, error number " & PlaceHolder_ErrorNumber & "!"
    ''' <summary>
    ''' Unlike ExMsg_GetMemSizeFailed this text has no placeholder, so replacing the token on it
    ''' leaves it unchanged and no error number appears.
    ''' </summary>
    Friend Const ExMsg_ReadMemorySizeDongleFailed As String = "Read memory size of the dongle failed!"
    ''' <summary>
    ''' Also without a placeholder, so it reports a condition and not an error number.
    ''' </summary>
    Friend Const ExMsg_InsufficientDongleMemorySize As String = "The size of the dongle memory are not enough!"
    ''' <summary>
    ''' The encrypt and decrypt messages carry the placeholder again, matching Dongle_EncryptData
    ''' and Dongle_DecryptData, which both return a Short.
    ''' </summary>
    Friend Const ExMsg_EncryptingDataWithDongleFailed As String = "Encrypting data with the dongle failed, error number " & PlaceHolder_ErrorNumber & "!"
    Friend Const ExMsg_DecryptingDataWithDongleFailed As String = "Decrypting data with the dongle failed, error number " & PlaceHolder_ErrorNumber & "!"
    ''' <summary>
    ''' From here to the end of the list no message carries the placeholder, so these texts are used
    ''' as they stand.
    ''' </summary>
    Friend Const ExMsg_DataBadLength As String = "Data bad lenght!"
    Friend Const ExMsg_BadDongleMemorySize As String = "Wrong length of the dongle memory!"
    Friend Const ExMsg_BadParameter As String = "Bad parameter!"
    ''' <summary>
    ''' The data and data-string cases have separate Nothing messages, so the text tells which kind
    ''' of argument was missing.
    ''' </summary>
    Friend Const ExMsg_DataIsNothing As String = "The data can not be nothing!"
    Friend Const ExMsg_InsufficientData As String = "The data are insufficient!"
    ''' <summary>
    ''' NewVinHeader is itself Chr(0), so a null-character check with this message, applied to text
    ''' that already carries the header, would reject it.
    ''' </summary>
    Friend Const ExMsg_StringCanNotNullChars As String = "The data string can not contain null characters!"
    ''' <summary>
    ''' Covers a string whose length is out of range, apart from the Nothing case in
    ''' ExMsg_DataStringIsNothing.
    ''' </summary>
    Friend Const ExMsg_BadDataStringLength As String = "The length of the data string is not valid!"
    Friend Const ExMsg_DataStringIsNothing As String = "The data string can not be nothing!"
    Friend Const ExMsg_ReadDataFailed As String = "Reading data from the dongle failed!"
    ''' <summary>
    ''' The NotEmpty variant lets a caller tell a refused write over an existing VIN apart from
    ''' other VIN write failures.
    ''' </summary>
    Friend Const ExMsg_WritingVINFailed As String = "Writing VIN in the dongle key failed!"
    Friend Const ExMsg_WritingVINFailedNotEmpty As String = "Writing VIN in the dongle key failed, VIN not empty!"
    ''' <summary>
    ''' The BaseMasterId entries use the braced 38-character form, which Guid.Parse and
    ''' Guid.TryParse accept.
    ''' </summary>
    Friend Const ExMsg_IsNotAGUID As String = "Is not a GUID!"
    Friend Const ExMsg_InvalidDongle As String = "Invalid dongle!"

#End Region

    ''' <summary>
    ''' Ten characters, all upper case; an ordinal, case-sensitive comparison against it only
    ''' matches text in the same case.
    ''' </summary>
    Friend Const MasterIDPrefix As String = "MASTERID0X"
    ''' <summary>
    ''' Twelve '#' characters, equal to NewVinHeaderLength + NewVinLength = 1 + 11 = 12, so it has
    ''' the length of a header plus a VIN.
    ''' </summary>
    Friend Const NoneVIN As String = "############"

    ''' <summary>
    ''' A 10 x 2 x 4 rectangular array, 80 braced GUID strings in all; valid indices run 0-9, 0-1
    ''' and 0-3, so BaseMasterId(9, 1, 3) is the last entry and any index past those bounds throws
    ''' IndexOutOfRangeException. ReadOnly fixes only the array reference, so the elements
    ''' themselves can still be assigned, and as a Private Shared field there is one copy for the
    ''' whole class.
    ''' </summary>
    Private Shared ReadOnly BaseMasterId(,,) As String _
    = New String(,,) {
        {
            {
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}"
            },
            {
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}"
            }
        },
        {
            {
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}"
            },
            {
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}"
            }
        },
        {
            {
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}"
            },
            {
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}"
            }
        },
        {
            {
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}"
            },
            {
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}"
            }
        },
        {
            {
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}"
            },
            {
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}"
            }
        },
        {
            {
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}"
            },
            {
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}"
            }
        },
        {
            {
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}"
            },
            {
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}"
            }
        },
        {
            {
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}"
            },
            {
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}"
            }
        },
        {
            {
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}"
            },
            {
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}"
            }
        },
        {
            {
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}"
            },
            {
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}",
                "{00000000-0000-0000-0000-000000000000}"
            }
        }
    }

End Class
