''' <summary>
''' Defines the one method a script object must provide. DoWork takes frame, input and debug arrays
''' by reference, so an implementation may replace them for the caller. RawAnalogInput is passed by
''' value, so reassigning it inside is not seen outside.
''' </summary>
Public Interface ISCript
    Sub DoWork(ByRef RxCANFrame()() As UInt32, _
               ByRef TxCANFrame()() As UInt32, _
               ByRef RxJ1939()() As Byte, _
               ByRef TxJ1939()() As UInt16, _
               ByRef RxCANOpen()() As Byte, _
               ByRef TxCANOpen()() As Byte, _
                ByRef AnalogInput() As Single, _
                ByVal RawAnalogInput()() As Byte, _
                ByRef DigitalInput() As Boolean, _
                ByRef FaultInput() As Boolean, _
                ByRef WarningInput() As Boolean, _
                ByRef COMErr As Boolean, _
                ByRef Verify As Boolean, _
                ByRef Delay As UInt16, _
                ByRef Debug() As UInt16, _
                ByRef DebugSng() As Single)
End Interface
