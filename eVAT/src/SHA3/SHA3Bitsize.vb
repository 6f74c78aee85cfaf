' Lists digest bit sizes, with each member's numeric value equal to the bit count in its name.
Namespace SHA3
Public Enum SHA3Bitsize
    SHA128 = 128
    SHA224 = 224
    SHA256 = 256
    SHA384 = 384
    SHA512 = 512
End Enum
End Namespace
