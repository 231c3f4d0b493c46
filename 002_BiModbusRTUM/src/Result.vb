''' <summary>
''' What a Modbus exchange of BiModbusRTU_M ends with; CONTINUE_EXE while it still runs.
''' </summary>
Public Enum Result
    SUCCESS
    CONTINUE_EXE
    RESPONSE_TIMEOUT
    CRC
    DEVICE_BUSY
    ILLEGAL_FUNCTION
    ILLEGAL_DATA_ADDRESS
    ILLEGAL_DATA_VALUE
    SLAVE_DEVICE_FAILURE
    NEGATIVE_ACKNOWLEDGE
End Enum
