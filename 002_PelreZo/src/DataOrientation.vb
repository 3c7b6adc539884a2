''' <summary>
''' How a data block runs: series in rows (Horizontal) or in columns (Vertical). Unknown, the
''' default, means the analysis could not decide.
''' </summary>
Public Enum DataOrientation
    Unknown
    Horizontal
    Vertical
End Enum
