' Groups the program's option enumerations as nested types of one class, with each member numbered
' explicitly from zero in alphabetical order.
Option Strict On
Option Explicit On

Public Class [Enum]
    Public Enum Control
        CheckBox = 0
        ComboBox = 1
        RadioButton = 2
        TextBox = 3
    End Enum
    Public Enum DynamicHelpFormPosition
        Automatic = 0
        Bottom = 1
        Left = 2
        Right = 3
        Top = 4
    End Enum
    ''' <summary>
    ''' An unassigned Error variable holds 0, which is Bad.
    ''' </summary>
    Public Enum [Error]
        Bad = 0
        FriendlyMessage = 1
        Good = 2
        Severe = 3
        Warning = 4
    End Enum
    Public Enum Field
        Block = 0
        Counter = 1
        Field = 2
        Fixed = 3
    End Enum
    Public Enum [Interface]
        Environment = 0
        Optimizer = 1
    End Enum
    ''' <summary>
    ''' An unassigned Padding variable holds 0, which is Left rather than NotSet, so NotSet must be
    ''' assigned explicitly.
    ''' </summary>
    Public Enum Padding
        Left = 0
        NotSet = 1
        Right = 2
    End Enum
    ''' <summary>
    ''' Likewise, an unassigned Range holds Continuous, not NoRangeSet.
    ''' </summary>
    Public Enum Range
        Continuous = 0
        Discrete = 1
        GreaterThanOrEqualTo = 2
        LessThanOrEqualTo = 3
        NoRangeSet = 4
    End Enum
    Public Enum Type
        [Boolean] = 0
        [Char] = 1
        [Integer] = 2
        Real = 3
        [String] = 4
    End Enum
    Public Enum ViewStyle
        Classic = 0
        Developer = 1
        None = 2
    End Enum
End Class
