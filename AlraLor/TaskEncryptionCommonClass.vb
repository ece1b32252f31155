''' <summary>
''' Base for the symmetric encryption and decryption settings, holding the algorithm, a key size in
''' bits and the key bytes. It does not implement ICloneable itself; subclasses copy these fields
''' through their own MemberwiseClone.
''' </summary>
<Serializable()> _
Public Class TaskEncryptionCommonClass

    Enum SymmetricEncryptionAlgorithmT
        DES
        RC2
        Rijndael
        TripleDES
    End Enum


#Region "Declarations"

    Private typEncryptionAlgorithm As SymmetricEncryptionAlgorithmT = SymmetricEncryptionAlgorithmT.TripleDES
    ''' <summary>
    ''' 192 bits is a valid TripleDES key size; changing EncryptionAlgorithm does not adjust this
    ''' value.
    ''' </summary>
    Private intKeyBitSize As Integer = 192
    Private bytPasswordKey As Byte()

#End Region

#Region "Properties"

    Public Property EncryptionAlgorithm() As SymmetricEncryptionAlgorithmT
        Get
            Return typEncryptionAlgorithm
        End Get
        Set(value As SymmetricEncryptionAlgorithmT)
            typEncryptionAlgorithm = value
        End Set
    End Property

    Public Property KeyBitSize() As Integer
        Get
            Return intKeyBitSize
        End Get
        Set(value As Integer)
            intKeyBitSize = value
        End Set
    End Property

    Public Property PasswordKey() As Byte()
        Get
            ' The getter returns the stored array itself, so a caller that edits it changes the
            ' stored key.
            Return bytPasswordKey
        End Get
        Set(value As Byte())
            bytPasswordKey = value
        End Set
    End Property
#End Region

End Class
