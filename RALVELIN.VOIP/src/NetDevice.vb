''' <summary>
''' Asterisk's channel states as the manager's Newstate event gives them in ChannelState
''' (2 OffHook, 4 Ring: this line rings out, 5 Ringing: this line is rung, 6 Up).
''' </summary>
Public Enum NetDevice
    OFFHook = 2
    RingOUT = 4
    RingIN = 5
    UP = 6
End Enum

''' <summary>
''' The call state that NewCallerid carries as a number in CallerIDPres; the numbers follow
''' Z_Asterisk.Status_Line (0 unregistered, 4 ringing out, 5 ringing in, 6 up).
''' </summary>
Public Enum CallState
    Unregister = 0
    RingOUT = 4
    RingIN_STATE = 5
    UP = 6
End Enum
