' Contract for encrypting, decrypting and hashing both strings and byte arrays; the RSA variants
' exist only for strings.
Namespace SystemServices.Security
Public Interface ICryptoProvider
    Overloads Function Encrypt(ByVal data As String) As String
    Overloads Function EncryptRSA(ByVal data As String) As String
    Overloads Function Encrypt(ByVal data() As Byte) As Byte()
    Overloads Function Decrypt(ByVal data As String) As String
    Overloads Function DecryptRSA(ByVal data As String) As String
    Overloads Function Decrypt(ByVal data() As Byte) As Byte()
    Overloads Function ComputeHash(ByVal data As String) As String
    Overloads Function ComputeHash(ByVal data() As Byte) As Byte()

    ''' <summary>
    ''' Each CompareHash overload takes the plain data beside a hashed value, matching the String
    ''' and Byte-array forms of ComputeHash.
    ''' </summary>
    Overloads Function CompareHash(ByVal data As String, ByVal hashedData As String) As Boolean
    Overloads Function CompareHash(ByVal data() As Byte, ByVal hashedData() As Byte) As Boolean
End Interface
End Namespace
