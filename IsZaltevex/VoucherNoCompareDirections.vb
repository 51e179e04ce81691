Option Explicit On
Option Strict On

''' <summary>
''' FromLeft is 0, so an unset direction compares from the left.
''' </summary>
Friend Enum VoucherNoCompareDirections

    [FromLeft] = 0 'Vergleich Belegnummern von links aufsteigend
    [FromRight] = 1 'Vergleich Belegnummern von rechts absteigend

End Enum
