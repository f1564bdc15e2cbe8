''' <summary>
''' Icon size names numbered 0 to 2, with Jumbo fixed at 4.
''' </summary>
Public Enum IconSize
    Large
    Small
    ExtraLarge
    Jumbo = 4
End Enum
