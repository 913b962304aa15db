''' <summary>
''' Declares a single work callback, DoWork, which receives all register and input arrays plus the
''' verify, delay and reset values by reference, so an implementation can change them in place.
''' </summary>
Public Interface ISCript

    Sub DoWork(ByRef ReadReg() As UInt16, _
               ByRef WriteReg() As UInt16, _
               ByRef CoilReg() As Boolean, _
               ByRef DiscreteReg() As Boolean, _
               ByRef DigitalInput() As Boolean, _
               ByRef FaultInput() As Boolean, _
               ByRef WarningInput() As Boolean, _
               ByRef EnableCom() As Boolean, _
               ByRef Verify As Boolean, _
               ByRef Delay As UInt16, _
                ByRef Reset As Boolean)

End Interface
