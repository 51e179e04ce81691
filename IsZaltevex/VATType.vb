Option Explicit On
Option Strict On

''' <summary>
''' Values follow declaration order, 0 to 4; inserting a member renumbers later ones.
''' </summary>
Friend Enum VATType
    NoVAT           'nicht steuerbar
    RedVAT5        '(alter Satz 5)
    FullVAT16      '(alter Satz 16)
    RedVAT7       '(akt. Satz ab 1.Juli 2020 für 6 Monate)
    FullVAT19       '(akt. Satz)
End Enum
