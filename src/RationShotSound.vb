''' <summary>
''' Shot-sound choices; None is zero, the rest count upward from one.
''' </summary>
Public Enum RationShotSound
    None = 0
    ShutterClick
    Cow
    ToyCow
    BusHorn
    Chimp
    HandClap
    CorkPop
    Laser
    Mechanical
    SyntheticBeep
    Gun357
    Gun38
End Enum
