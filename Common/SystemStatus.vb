' The status of a business day in cmnSystemDays.
Public Enum SystemStatus
    Open = 1
    [ReadOnly] = 2
End Enum
