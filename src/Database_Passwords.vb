' Three enums report whether a database is password-protected and how adding or removing a
' password ended.
Option Explicit On
Option Strict On

Public Enum DBPWStatus
    IsProtected
    NotProtected
    Unknown
End Enum

Public Enum DBPWRemoveResult
    RemovalCompleted
    RemovalNotCompleted
    RemovalUnnecessary
End Enum

Public Enum DBPWAddResult
    AdditionCompleted
    AdditionNotCompleted
    AdditionUnnecessary
End Enum
