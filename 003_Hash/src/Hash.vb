' Turns text or byte input into an uppercase hexadecimal digest using one of six plain hash
' algorithms (SHA-512, SHA-384, SHA-256, SHA-1, MD5, RIPEMD-160) or their six HMAC counterparts,
' and makes random salts to feed them. Each algorithm has four overloads, one for each pairing of
' String or Byte() input with String or Byte() salt. Every overload follows the same path: strings
' are ASCII-encoded, the salt bytes are appended after the input bytes, the combined buffer is
' hashed once, and each digest byte is written with VB's Hex. No fields are kept and each call
' builds its own algorithm object, so calls can come in any order. GenerateSalt connects to the
' hash functions only when the caller passes its bytes back as Salt.
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Has no fields, and each hash function depends only on its arguments, so one instance can serve
''' any number of calls.
''' </summary>
Public Class Hash
#Region "Salt"
    ''' <summary>
    ''' Returns nine random bytes. In VB the bound 0 To 8 is inclusive, so the array has 9 elements,
    ''' not 8. Each call gives new bytes, so the caller must store a salt to get the same digest
    ''' again later.
    ''' </summary>
    Public Function GenerateSalt() As Byte()
        ' With on a New object lets .GetBytes reach the provider without naming a variable. The
        ' provider is reachable only inside this block.
        With New RNGCryptoServiceProvider
            Dim newSalt(0 To 8) As Byte
            ' GetBytes overwrites every element with random values, so the array's initial zeros
            ' never reach the caller.
            .GetBytes(newSalt)
            Return newSalt
        End With
    End Function
#End Region

#Region "SHA512"
    ''' <summary>
    ''' Hashes Input followed by Salt, both as ASCII, with SHA-512. Example: Input "abc" and Salt
    ''' "xy" become the five bytes of "abcxy", so the result equals hashing "abcxy" with no salt.
    ''' Nothing marks where input ends and salt begins.
    ''' </summary>
    Public Function SHA512Hash(ByVal Input As String, Optional ByVal Salt As String = Nothing) As String
        Dim sha As SHA512 = SHA512.Create
        ' ASCII encoding maps every character above 127 to '?', so "café" and "caf?" give the same
        ' bytes and therefore the same digest. A Nothing Input makes GetBytes throw
        ' ArgumentNullException before any hashing.
        Dim bA As Byte() = Encoding.ASCII.GetBytes(Input)
        Dim sA As Byte()
        ' In VB, comparing a String with = Nothing treats Nothing as "", so both a missing and an
        ' empty salt skip the append. The other String-salt overloads test Is Nothing instead, but
        ' there an empty salt appends zero bytes and gives the same digest.
        If Not Salt = Nothing Then
            sA = Encoding.ASCII.GetBytes(Salt)
            ' After the resize, the old length equals bA.Length - sA.Length, which is where the
            ' salt copy starts. For example, 3 input bytes plus 2 salt bytes give length 5, and
            ' the salt lands at offsets 3 and 4.
            Array.Resize(bA, bA.Length + sA.Length)
            Array.Copy(sA, 0, bA, bA.Length - sA.Length, sA.Length)
        End If

        Dim returnString As String = ""
        ' SHA-512 yields 64 bytes. Hex writes each byte in uppercase with no leading zero, so 0x0A
        ' gives "A" and 0xFF gives "FF". The string is therefore 64 to 128 characters long and
        ' will not match a digest formatted with two digits per byte.
        For Each digestByte As Byte In sha.ComputeHash(bA)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    ''' <summary>
    ''' Same flow as the String-salt form, except the salt bytes are appended raw, without encoding.
    ''' This overload takes GenerateSalt's output directly: "abc" plus a 9-byte salt hashes 12
    ''' bytes.
    ''' </summary>
    Public Function SHA512Hash(ByVal Input As String, Optional ByVal Salt As Byte() = Nothing) As String
        Dim sha As SHA512 = SHA512.Create
        Dim bA As Byte() = Encoding.ASCII.GetBytes(Input)
        If Not Salt Is Nothing Then
            Array.Resize(bA, bA.Length + Salt.Length)
            Array.Copy(Salt, 0, bA, bA.Length - Salt.Length, Salt.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In sha.ComputeHash(bA)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    ''' <summary>
    ''' Input is ByVal, so Array.Resize below gives the local Input a new, longer array. The
    ''' caller's array keeps its original length and contents.
    ''' </summary>
    Public Function SHA512Hash(ByVal Input As Byte(), Optional ByVal Salt As String = Nothing) As String
        Dim sha As SHA512 = SHA512.Create
        ' Unlike the String-input overload above, Is Nothing lets an empty salt through. It
        ' encodes to zero bytes, so Resize and Copy leave the buffer unchanged.
        If Not Salt Is Nothing Then
            Dim bA As Byte() = Encoding.ASCII.GetBytes(Salt)
            Array.Resize(Input, Input.Length + bA.Length)
            Array.Copy(bA, 0, Input, Input.Length - bA.Length, bA.Length)
        End If

        Dim returnString As String = ""
        ' If Input is Nothing and there is no salt, ComputeHash throws ArgumentNullException. If
        ' there is a salt, Input.Length above fails first with NullReferenceException.
        For Each digestByte As Byte In sha.ComputeHash(Input)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    ''' <summary>
    ''' The one SHA-512 overload with no text encoding at all: every byte of Input and Salt reaches
    ''' the hash unchanged, so values above 127 are hashed exactly.
    ''' </summary>
    Public Function SHA512Hash(ByVal Input As Byte(), Optional ByVal Salt As Byte() = Nothing) As String
        Dim sha As SHA512 = SHA512.Create
        If Not Salt Is Nothing Then
            Array.Resize(Input, Input.Length + Salt.Length)
            ' Order matters when matching stored digests. Input {1,2} with Salt {3} hashes
            ' {1,2,3}, while {3,1,2} would give a different digest.
            Array.Copy(Salt, 0, Input, Input.Length - Salt.Length, Salt.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In sha.ComputeHash(Input)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
#End Region

#Region "SHA384"
    ''' <summary>
    ''' SHA-384 gives a 48-byte digest, so the returned string has 48 to 96 hex characters.
    ''' Otherwise it follows the same encode, append, hash and format path as the SHA-512 overloads.
    ''' </summary>
    Public Function SHA384Hash(ByVal Input As String, Optional ByVal Salt As String = Nothing) As String
        Dim sha As SHA384 = SHA384.Create
        Dim bA As Byte() = Encoding.ASCII.GetBytes(Input)
        Dim sA As Byte()
        If Not Salt Is Nothing Then
            sA = Encoding.ASCII.GetBytes(Salt)
            Array.Resize(bA, bA.Length + sA.Length)
            Array.Copy(sA, 0, bA, bA.Length - sA.Length, sA.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In sha.ComputeHash(bA)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    ''' <summary>
    ''' Because the salt is appended directly after the input, Input bytes of "ab" with Salt "c" and
    ''' Input bytes of "a" with Salt "bc" hash the same three bytes and return the same string.
    ''' </summary>
    Public Function SHA384Hash(ByVal Input As Byte(), Optional ByVal Salt As String = Nothing) As String
        Dim sha As SHA384 = SHA384.Create
        If Not Salt Is Nothing Then
            Dim bA As Byte() = Encoding.ASCII.GetBytes(Salt)
            Array.Resize(Input, Input.Length + bA.Length)
            Array.Copy(bA, 0, Input, Input.Length - bA.Length, bA.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In sha.ComputeHash(Input)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    ''' <summary>
    ''' Here the text is ASCII-encoded but the salt bytes are not. A salt sent through
    ''' Encoding.ASCII.GetString and back would lose every byte above 127 to '?', so keep salts as
    ''' Byte() and pass them here to reproduce a digest.
    ''' </summary>
    Public Function SHA384Hash(ByVal Input As String, Optional ByVal Salt As Byte() = Nothing) As String
        Dim sha As SHA384 = SHA384.Create
        Dim bA As Byte() = Encoding.ASCII.GetBytes(Input)
        If Not Salt Is Nothing Then
            Array.Resize(bA, bA.Length + Salt.Length)
            Array.Copy(Salt, 0, bA, bA.Length - Salt.Length, Salt.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In sha.ComputeHash(bA)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    ''' <summary>
    ''' Both arguments are raw bytes. With Salt Nothing the result is the plain SHA-384 of Input,
    ''' which for pure ASCII text equals the String-input overload's result.
    ''' </summary>
    Public Function SHA384Hash(ByVal Input As Byte(), Optional ByVal Salt As Byte() = Nothing) As String
        Dim sha As SHA384 = SHA384.Create
        If Not Salt Is Nothing Then
            Array.Resize(Input, Input.Length + Salt.Length)
            Array.Copy(Salt, 0, Input, Input.Length - Salt.Length, Salt.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In sha.ComputeHash(Input)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
#End Region

#Region "SHA256"
    ''' <summary>
    ''' SHA-256 gives a 32-byte digest, 32 to 64 hex characters. An empty Input with no salt still
    ''' hashes: ComputeHash of zero bytes returns the fixed SHA-256 digest of the empty message.
    ''' </summary>
    Public Function SHA256Hash(ByVal Input As String, Optional ByVal Salt As String = Nothing) As String
        Dim sha As SHA256 = SHA256.Create
        Dim bA As Byte() = Encoding.ASCII.GetBytes(Input)
        Dim sA As Byte()
        If Not Salt Is Nothing Then
            sA = Encoding.ASCII.GetBytes(Salt)
            Array.Resize(bA, bA.Length + sA.Length)
            Array.Copy(sA, 0, bA, bA.Length - sA.Length, sA.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In sha.ComputeHash(bA)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    ''' <summary>
    ''' Resize works on this call's copy of the array reference. A caller who reuses the same array
    ''' for another call with a different salt still starts from the unsalted bytes.
    ''' </summary>
    Public Function SHA256Hash(ByVal Input As Byte(), Optional ByVal Salt As String = Nothing) As String
        Dim sha As SHA256 = SHA256.Create
        If Not Salt Is Nothing Then
            Dim bA As Byte() = Encoding.ASCII.GetBytes(Salt)
            Array.Resize(Input, Input.Length + bA.Length)
            Array.Copy(bA, 0, Input, Input.Length - bA.Length, bA.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In sha.ComputeHash(Input)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    ''' <summary>
    ''' bA is a fresh array from GetBytes, so resizing it never touches anything the caller holds.
    ''' </summary>
    Public Function SHA256Hash(ByVal Input As String, Optional ByVal Salt As Byte() = Nothing) As String
        Dim sha As SHA256 = SHA256.Create
        Dim bA As Byte() = Encoding.ASCII.GetBytes(Input)
        If Not Salt Is Nothing Then
            Array.Resize(bA, bA.Length + Salt.Length)
            Array.Copy(Salt, 0, bA, bA.Length - Salt.Length, Salt.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In sha.ComputeHash(bA)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    ''' <summary>
    ''' Hashes exactly Input's bytes followed by Salt's bytes. A 9-byte salt from GenerateSalt after
    ''' 4 input bytes gives a 13-byte message.
    ''' </summary>
    Public Function SHA256Hash(ByVal Input As Byte(), Optional ByVal Salt As Byte() = Nothing) As String
        Dim sha As SHA256 = SHA256.Create
        If Not Salt Is Nothing Then
            Array.Resize(Input, Input.Length + Salt.Length)
            Array.Copy(Salt, 0, Input, Input.Length - Salt.Length, Salt.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In sha.ComputeHash(Input)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
#End Region

#Region "SHA1"
    ''' <summary>
    ''' SHA-1 gives a 20-byte digest, so the string is 20 to 40 hex characters long. Salt handling
    ''' and formatting match the other regions.
    ''' </summary>
    Public Function SHA1Hash(ByVal Input As String, Optional ByVal Salt As String = Nothing) As String
        Dim sha As SHA1 = SHA1.Create
        Dim bA As Byte() = Encoding.ASCII.GetBytes(Input)
        Dim sA As Byte()
        If Not Salt Is Nothing Then
            sA = Encoding.ASCII.GetBytes(Salt)
            Array.Resize(bA, bA.Length + sA.Length)
            Array.Copy(sA, 0, bA, bA.Length - sA.Length, sA.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In sha.ComputeHash(bA)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    ''' <summary>
    ''' ASCII-encoded salt text is appended after the raw input bytes. A salt of "ab" adds exactly
    ''' two bytes, 0x61 and 0x62.
    ''' </summary>
    Public Function SHA1Hash(ByVal Input As Byte(), Optional ByVal Salt As String = Nothing) As String
        Dim sha As SHA1 = SHA1.Create
        If Not Salt Is Nothing Then
            Dim bA As Byte() = Encoding.ASCII.GetBytes(Salt)
            Array.Resize(Input, Input.Length + bA.Length)
            Array.Copy(bA, 0, Input, Input.Length - bA.Length, bA.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In sha.ComputeHash(Input)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    Public Function SHA1Hash(ByVal Input As String, Optional ByVal Salt As Byte() = Nothing) As String
        Dim sha As SHA1 = SHA1.Create
        Dim bA As Byte() = Encoding.ASCII.GetBytes(Input)
        If Not Salt Is Nothing Then
            Array.Resize(bA, bA.Length + Salt.Length)
            Array.Copy(Salt, 0, bA, bA.Length - Salt.Length, Salt.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In sha.ComputeHash(bA)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    ''' <summary>
    ''' With both arguments as bytes and Salt present, the hashed buffer's length is Input.Length +
    ''' Salt.Length. Nothing separates the two parts.
    ''' </summary>
    Public Function SHA1Hash(ByVal Input As Byte(), Optional ByVal Salt As Byte() = Nothing) As String
        Dim sha As SHA1 = SHA1.Create
        If Not Salt Is Nothing Then
            Array.Resize(Input, Input.Length + Salt.Length)
            Array.Copy(Salt, 0, Input, Input.Length - Salt.Length, Salt.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In sha.ComputeHash(Input)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
#End Region

#Region "MD5"
    ''' <summary>
    ''' MD5 gives a 16-byte digest, 16 to 32 hex characters. The variable is named algorithm instead
    ''' of sha, but the flow matches the SHA regions.
    ''' </summary>
    Public Function MD5Hash(ByVal Input As String, Optional ByVal Salt As String = Nothing) As String
        Dim algorithm As MD5 = MD5.Create
        Dim bA As Byte() = Encoding.ASCII.GetBytes(Input)
        Dim sA As Byte()
        If Not Salt Is Nothing Then
            sA = Encoding.ASCII.GetBytes(Salt)
            Array.Resize(bA, bA.Length + sA.Length)
            Array.Copy(sA, 0, bA, bA.Length - sA.Length, sA.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(bA)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    Public Function MD5Hash(ByVal Input As Byte(), Optional ByVal Salt As String = Nothing) As String
        Dim algorithm As MD5 = MD5.Create
        If Not Salt Is Nothing Then
            Dim bA As Byte() = Encoding.ASCII.GetBytes(Salt)
            Array.Resize(Input, Input.Length + bA.Length)
            Array.Copy(bA, 0, Input, Input.Length - bA.Length, bA.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(Input)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    ''' <summary>
    ''' The text input is encoded and the raw salt bytes follow it. This matches the String/String
    ''' overload only when every salt byte is 127 or below.
    ''' </summary>
    Public Function MD5Hash(ByVal Input As String, Optional ByVal Salt As Byte() = Nothing) As String
        Dim algorithm As MD5 = MD5.Create
        Dim bA As Byte() = Encoding.ASCII.GetBytes(Input)
        If Not Salt Is Nothing Then
            Array.Resize(bA, bA.Length + Salt.Length)
            Array.Copy(Salt, 0, bA, bA.Length - Salt.Length, Salt.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(bA)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    Public Function MD5Hash(ByVal Input As Byte(), Optional ByVal Salt As Byte() = Nothing) As String
        Dim algorithm As MD5 = MD5.Create
        If Not Salt Is Nothing Then
            Array.Resize(Input, Input.Length + Salt.Length)
            Array.Copy(Salt, 0, Input, Input.Length - Salt.Length, Salt.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(Input)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
#End Region

#Region "RIPEMD160"
    ''' <summary>
    ''' RIPEMD-160 gives a 20-byte digest, the same width as SHA-1, so the string's length alone
    ''' cannot tell these two algorithms' outputs apart.
    ''' </summary>
    Public Function RIPEMD160Hash(ByVal Input As String, Optional ByVal Salt As String = Nothing) As String
        Dim algorithm As RIPEMD160 = RIPEMD160.Create
        Dim bA As Byte() = Encoding.ASCII.GetBytes(Input)
        Dim sA As Byte()
        If Not Salt Is Nothing Then
            sA = Encoding.ASCII.GetBytes(Salt)
            Array.Resize(bA, bA.Length + sA.Length)
            Array.Copy(sA, 0, bA, bA.Length - sA.Length, sA.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(bA)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    ''' <summary>
    ''' If Salt is empty, the input passes through unchanged, so the result equals the unsalted
    ''' RIPEMD-160 of Input.
    ''' </summary>
    Public Function RIPEMD160Hash(ByVal Input As Byte(), Optional ByVal Salt As String = Nothing) As String
        Dim algorithm As RIPEMD160 = RIPEMD160.Create
        If Not Salt Is Nothing Then
            Dim bA As Byte() = Encoding.ASCII.GetBytes(Salt)
            Array.Resize(Input, Input.Length + bA.Length)
            Array.Copy(bA, 0, Input, Input.Length - bA.Length, bA.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(Input)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    Public Function RIPEMD160Hash(ByVal Input As String, Optional ByVal Salt As Byte() = Nothing) As String
        Dim algorithm As RIPEMD160 = RIPEMD160.Create
        Dim bA As Byte() = Encoding.ASCII.GetBytes(Input)
        If Not Salt Is Nothing Then
            Array.Resize(bA, bA.Length + Salt.Length)
            Array.Copy(Salt, 0, bA, bA.Length - Salt.Length, Salt.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(bA)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    ''' <summary>
    ''' The caller's Input array is not lengthened or overwritten, because Resize hands a new array
    ''' to the ByVal parameter.
    ''' </summary>
    Public Function RIPEMD160Hash(ByVal Input As Byte(), Optional ByVal Salt As Byte() = Nothing) As String
        Dim algorithm As RIPEMD160 = RIPEMD160.Create
        If Not Salt Is Nothing Then
            Array.Resize(Input, Input.Length + Salt.Length)
            Array.Copy(Salt, 0, Input, Input.Length - Salt.Length, Salt.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(Input)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
#End Region

#Region "HMACMD5"
    ''' <summary>
    ''' The output differs from MD5Hash for the same arguments: HMAC still hashes twice with the
    ''' empty key zero-padded to a full block and mixed in. The digest is 16 bytes, like MD5.
    ''' </summary>
    Public Function HMACMD5Hash(ByVal Input As String, Optional ByVal Salt As String = Nothing) As String
        ' Each HMAC is made with one fixed, empty key, so the same input and salt always give the
        ' same digest. The same pattern repeats for each HMAC region below.
        Dim algorithm As HMAC = New HMACMD5(New Byte() {})
        Dim bA As Byte() = Encoding.ASCII.GetBytes(Input)
        Dim sA As Byte()
        If Not Salt Is Nothing Then
            sA = Encoding.ASCII.GetBytes(Salt)
            Array.Resize(bA, bA.Length + sA.Length)
            Array.Copy(sA, 0, bA, bA.Length - sA.Length, sA.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(bA)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    ''' <summary>
    ''' The HMAC object is built before the salt check, but only ComputeHash uses it. The salt
    ''' therefore only lengthens the message and never touches the key.
    ''' </summary>
    Public Function HMACMD5Hash(ByVal Input As Byte(), Optional ByVal Salt As String = Nothing) As String
        Dim algorithm As HMAC = New HMACMD5(New Byte() {})
        If Not Salt Is Nothing Then
            Dim bA As Byte() = Encoding.ASCII.GetBytes(Salt)
            Array.Resize(Input, Input.Length + bA.Length)
            Array.Copy(bA, 0, Input, Input.Length - bA.Length, bA.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(Input)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    Public Function HMACMD5Hash(ByVal Input As String, Optional ByVal Salt As Byte() = Nothing) As String
        Dim algorithm As HMAC = New HMACMD5(New Byte() {})
        Dim bA As Byte() = Encoding.ASCII.GetBytes(Input)
        If Not Salt Is Nothing Then
            Array.Resize(bA, bA.Length + Salt.Length)
            Array.Copy(Salt, 0, bA, bA.Length - Salt.Length, Salt.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(bA)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    ''' <summary>
    ''' Same keyed hash over Input then Salt, both taken as raw bytes. The 16-byte result gives 16
    ''' to 32 characters.
    ''' </summary>
    Public Function HMACMD5Hash(ByVal Input As Byte(), Optional ByVal Salt As Byte() = Nothing) As String
        Dim algorithm As HMAC = New HMACMD5(New Byte() {})
        If Not Salt Is Nothing Then
            Array.Resize(Input, Input.Length + Salt.Length)
            Array.Copy(Salt, 0, Input, Input.Length - Salt.Length, Salt.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(Input)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
#End Region

#Region "HMACRIPEMD160"
    ''' <summary>
    ''' HMAC over RIPEMD-160 gives 20 bytes. With the empty key, equal input and salt always give
    ''' the same string, which can therefore be stored and compared later.
    ''' </summary>
    Public Function HMACRIPEMD160Hash(ByVal Input As String, Optional ByVal Salt As String = Nothing) As String
        Dim algorithm As HMAC = New HMACRIPEMD160(New Byte() {})
        Dim bA As Byte() = Encoding.ASCII.GetBytes(Input)
        Dim sA As Byte()
        If Not Salt Is Nothing Then
            sA = Encoding.ASCII.GetBytes(Salt)
            Array.Resize(bA, bA.Length + sA.Length)
            Array.Copy(sA, 0, bA, bA.Length - sA.Length, sA.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(bA)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    Public Function HMACRIPEMD160Hash(ByVal Input As Byte(), Optional ByVal Salt As String = Nothing) As String
        Dim algorithm As HMAC = New HMACRIPEMD160(New Byte() {})
        If Not Salt Is Nothing Then
            Dim bA As Byte() = Encoding.ASCII.GetBytes(Salt)
            Array.Resize(Input, Input.Length + bA.Length)
            Array.Copy(bA, 0, Input, Input.Length - bA.Length, bA.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(Input)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    ''' <summary>
    ''' The text input is ASCII-encoded and the salt bytes are appended unchanged before the keyed
    ''' hash runs.
    ''' </summary>
    Public Function HMACRIPEMD160Hash(ByVal Input As String, Optional ByVal Salt As Byte() = Nothing) As String
        Dim algorithm As HMAC = New HMACRIPEMD160(New Byte() {})
        Dim bA As Byte() = Encoding.ASCII.GetBytes(Input)
        If Not Salt Is Nothing Then
            Array.Resize(bA, bA.Length + Salt.Length)
            Array.Copy(Salt, 0, bA, bA.Length - Salt.Length, Salt.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(bA)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    Public Function HMACRIPEMD160Hash(ByVal Input As Byte(), Optional ByVal Salt As Byte() = Nothing) As String
        Dim algorithm As HMAC = New HMACRIPEMD160(New Byte() {})
        If Not Salt Is Nothing Then
            Array.Resize(Input, Input.Length + Salt.Length)
            Array.Copy(Salt, 0, Input, Input.Length - Salt.Length, Salt.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(Input)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
#End Region

#Region "HMACSHA512"
    ''' <summary>
    ''' HMAC-SHA-512 gives 64 bytes, so its strings are up to 128 characters long, and its output
    ''' differs from SHA512Hash's for the same arguments.
    ''' </summary>
    Public Function HMACSHA512Hash(ByVal Input As String, Optional ByVal Salt As String = Nothing) As String
        Dim algorithm As HMAC = New HMACSHA512(New Byte() {})
        Dim bA As Byte() = Encoding.ASCII.GetBytes(Input)
        Dim sA As Byte()
        If Not Salt Is Nothing Then
            sA = Encoding.ASCII.GetBytes(Salt)
            Array.Resize(bA, bA.Length + sA.Length)
            Array.Copy(sA, 0, bA, bA.Length - sA.Length, sA.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(bA)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    ''' <summary>
    ''' An empty salt string encodes to zero bytes and leaves the message equal to Input.
    ''' </summary>
    Public Function HMACSHA512Hash(ByVal Input As Byte(), Optional ByVal Salt As String = Nothing) As String
        Dim algorithm As HMAC = New HMACSHA512(New Byte() {})
        If Not Salt Is Nothing Then
            Dim bA As Byte() = Encoding.ASCII.GetBytes(Salt)
            Array.Resize(Input, Input.Length + bA.Length)
            Array.Copy(bA, 0, Input, Input.Length - bA.Length, bA.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(Input)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    Public Function HMACSHA512Hash(ByVal Input As String, Optional ByVal Salt As Byte() = Nothing) As String
        Dim algorithm As HMAC = New HMACSHA512(New Byte() {})
        Dim bA As Byte() = Encoding.ASCII.GetBytes(Input)
        If Not Salt Is Nothing Then
            Array.Resize(bA, bA.Length + Salt.Length)
            Array.Copy(Salt, 0, bA, bA.Length - Salt.Length, Salt.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(bA)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    ''' <summary>
    ''' For binary data this is the exact form: no encoding step alters any byte of Input or Salt.
    ''' </summary>
    Public Function HMACSHA512Hash(ByVal Input As Byte(), Optional ByVal Salt As Byte() = Nothing) As String
        Dim algorithm As HMAC = New HMACSHA512(New Byte() {})
        If Not Salt Is Nothing Then
            Array.Resize(Input, Input.Length + Salt.Length)
            Array.Copy(Salt, 0, Input, Input.Length - Salt.Length, Salt.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(Input)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
#End Region

#Region "HMACSHA384"
    ''' <summary>
    ''' HMAC-SHA-384 gives 48 bytes, 48 to 96 hex characters. Its inputs are prepared exactly as in
    ''' the SHA384Hash overloads.
    ''' </summary>
    Public Function HMACSHA384Hash(ByVal Input As String, Optional ByVal Salt As String = Nothing) As String
        Dim algorithm As HMAC = New HMACSHA384(New Byte() {})
        Dim bA As Byte() = Encoding.ASCII.GetBytes(Input)
        Dim sA As Byte()
        If Not Salt Is Nothing Then
            sA = Encoding.ASCII.GetBytes(Salt)
            Array.Resize(bA, bA.Length + sA.Length)
            Array.Copy(sA, 0, bA, bA.Length - sA.Length, sA.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(bA)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    Public Function HMACSHA384Hash(ByVal Input As Byte(), Optional ByVal Salt As String = Nothing) As String
        Dim algorithm As HMAC = New HMACSHA384(New Byte() {})
        If Not Salt Is Nothing Then
            Dim bA As Byte() = Encoding.ASCII.GetBytes(Salt)
            Array.Resize(Input, Input.Length + bA.Length)
            Array.Copy(bA, 0, Input, Input.Length - bA.Length, bA.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(Input)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    ''' <summary>
    ''' Keep the salt as the same Byte() used when the stored digest was made, since any change in
    ''' its bytes or order changes the result.
    ''' </summary>
    Public Function HMACSHA384Hash(ByVal Input As String, Optional ByVal Salt As Byte() = Nothing) As String
        Dim algorithm As HMAC = New HMACSHA384(New Byte() {})
        Dim bA As Byte() = Encoding.ASCII.GetBytes(Input)
        If Not Salt Is Nothing Then
            Array.Resize(bA, bA.Length + Salt.Length)
            Array.Copy(Salt, 0, bA, bA.Length - Salt.Length, Salt.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(bA)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    Public Function HMACSHA384Hash(ByVal Input As Byte(), Optional ByVal Salt As Byte() = Nothing) As String
        Dim algorithm As HMAC = New HMACSHA384(New Byte() {})
        If Not Salt Is Nothing Then
            Array.Resize(Input, Input.Length + Salt.Length)
            Array.Copy(Salt, 0, Input, Input.Length - Salt.Length, Salt.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(Input)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
#End Region

#Region "HMACSHA256"
    ''' <summary>
    ''' HMAC-SHA-256 gives 32 bytes, 32 to 64 hex characters. An empty Input with no salt still
    ''' returns a full digest.
    ''' </summary>
    Public Function HMACSHA256Hash(ByVal Input As String, Optional ByVal Salt As String = Nothing) As String
        Dim algorithm As HMAC = New HMACSHA256(New Byte() {})
        Dim bA As Byte() = Encoding.ASCII.GetBytes(Input)
        Dim sA As Byte()
        If Not Salt Is Nothing Then
            sA = Encoding.ASCII.GetBytes(Salt)
            Array.Resize(bA, bA.Length + sA.Length)
            Array.Copy(sA, 0, bA, bA.Length - sA.Length, sA.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(bA)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    Public Function HMACSHA256Hash(ByVal Input As Byte(), Optional ByVal Salt As String = Nothing) As String
        Dim algorithm As HMAC = New HMACSHA256(New Byte() {})
        If Not Salt Is Nothing Then
            Dim bA As Byte() = Encoding.ASCII.GetBytes(Salt)
            Array.Resize(Input, Input.Length + bA.Length)
            Array.Copy(bA, 0, Input, Input.Length - bA.Length, bA.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(Input)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    ''' <summary>
    ''' A salt from GenerateSalt fits here directly: its 9 bytes are appended after the encoded
    ''' text.
    ''' </summary>
    Public Function HMACSHA256Hash(ByVal Input As String, Optional ByVal Salt As Byte() = Nothing) As String
        Dim algorithm As HMAC = New HMACSHA256(New Byte() {})
        Dim bA As Byte() = Encoding.ASCII.GetBytes(Input)
        If Not Salt Is Nothing Then
            Array.Resize(bA, bA.Length + Salt.Length)
            Array.Copy(Salt, 0, bA, bA.Length - Salt.Length, Salt.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(bA)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    Public Function HMACSHA256Hash(ByVal Input As Byte(), Optional ByVal Salt As Byte() = Nothing) As String
        Dim algorithm As HMAC = New HMACSHA256(New Byte() {})
        If Not Salt Is Nothing Then
            Array.Resize(Input, Input.Length + Salt.Length)
            Array.Copy(Salt, 0, Input, Input.Length - Salt.Length, Salt.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(Input)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
#End Region

#Region "HMACSHA1"
    ''' <summary>
    ''' HMAC-SHA-1 gives 20 bytes, 20 to 40 hex characters, the same width as the plain SHA-1 and
    ''' RIPEMD-160 results.
    ''' </summary>
    Public Function HMACSHA1Hash(ByVal Input As String, Optional ByVal Salt As String = Nothing) As String
        Dim algorithm As HMAC = New HMACSHA1(New Byte() {})
        Dim bA As Byte() = Encoding.ASCII.GetBytes(Input)
        Dim sA As Byte()
        If Not Salt Is Nothing Then
            sA = Encoding.ASCII.GetBytes(Salt)
            Array.Resize(bA, bA.Length + sA.Length)
            Array.Copy(sA, 0, bA, bA.Length - sA.Length, sA.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(bA)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    Public Function HMACSHA1Hash(ByVal Input As Byte(), Optional ByVal Salt As String = Nothing) As String
        Dim algorithm As HMAC = New HMACSHA1(New Byte() {})
        If Not Salt Is Nothing Then
            Dim bA As Byte() = Encoding.ASCII.GetBytes(Salt)
            Array.Resize(Input, Input.Length + bA.Length)
            Array.Copy(bA, 0, Input, Input.Length - bA.Length, bA.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(Input)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    ''' <summary>
    ''' Mixed form: encoded text, then raw salt bytes, then one keyed hash over the joined buffer.
    ''' </summary>
    Public Function HMACSHA1Hash(ByVal Input As String, Optional ByVal Salt As Byte() = Nothing) As String
        Dim algorithm As HMAC = New HMACSHA1(New Byte() {})
        Dim bA As Byte() = Encoding.ASCII.GetBytes(Input)
        If Not Salt Is Nothing Then
            Array.Resize(bA, bA.Length + Salt.Length)
            Array.Copy(Salt, 0, bA, bA.Length - Salt.Length, Salt.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(bA)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
    ''' <summary>
    ''' Final overload: raw input and raw salt. A Nothing Input with a salt fails at Input.Length,
    ''' and without a salt it fails inside ComputeHash.
    ''' </summary>
    Public Function HMACSHA1Hash(ByVal Input As Byte(), Optional ByVal Salt As Byte() = Nothing) As String
        Dim algorithm As HMAC = New HMACSHA1(New Byte() {})
        If Not Salt Is Nothing Then
            Array.Resize(Input, Input.Length + Salt.Length)
            Array.Copy(Salt, 0, Input, Input.Length - Salt.Length, Salt.Length)
        End If

        Dim returnString As String = ""
        For Each digestByte As Byte In algorithm.ComputeHash(Input)
            returnString &= Hex(digestByte)
        Next
        Return returnString
    End Function
#End Region
End Class
