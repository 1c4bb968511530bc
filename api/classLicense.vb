Imports System.Security.Cryptography
Imports System.Text
Imports GALMEZA.SerialKeyMaker.Utility.API.Extension

Namespace GALMEZA.SerialKeyMaker.Utility.API

    ''' <summary>
    ''' Licence keys and the text cipher.
    ''' A plain key is 20 characters A-Z0-9 (given out as XXXXX-XXXXX-XXXXX-XXXXX): the base-36 form
    ''' of a 103-bit number made of a 44-bit check value and 59 data bits (day made 16, valid-through
    ''' day 16 with 0 = unlimited, unlock code index 3, random 24). The check value is an HMAC-MD5 of
    ''' the data and the machine code under the private key; the data bits are masked with a
    ''' keystream from the private key and the check value, so they are not plain.
    ''' A key with freeform text is instead EncryptMD5 of the same facts plus the text.
    ''' </summary>
    Public Class classLicense

#Region " Enums "

        ''' <summary>
        ''' Op1..Op5 are the unlock codes (2, 4, 8, 16, 32); AppExpires marks a key that expires.
        ''' </summary>
        <Flags()> _
        Public Enum FeaturesUnlocked
            AppExpires = 1
            Op1 = 2
            Op2 = 4
            Op3 = 8
            Op4 = 16
            Op5 = 32
        End Enum

#End Region

#Region " Private Member Variables "

        Private Shared ReadOnly m_dteEpoch As New Date(2000, 1, 1)
        Private Shared ReadOnly m_objRandom As RandomNumberGenerator = RandomNumberGenerator.Create()
        Private Const mc_strAlphabet As String = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        Private Const mc_strFreeformMarker As String = "SKM1"
        Private Const mc_intKeyLength As Integer = 20
        Private Const mc_ulngDataMask As ULong = (1UL << 59) - 1UL

        Private m_strPrivateKey As String = String.Empty
        Private m_objLogObject As classLogging

#End Region

#Region " Constructors "

        Public Sub New()
        End Sub

        Public Sub New(ByVal p_objLogObject As classLogging)
            m_objLogObject = p_objLogObject
        End Sub

        Public Sub New(ByVal p_strPrivateKey As String, ByVal p_objLogObject As classLogging)
            m_strPrivateKey = modMain.SafeString(p_strPrivateKey)
            m_objLogObject = p_objLogObject
        End Sub

#End Region

#Region " Public Methods "

        Public Function EncryptMD5(ByVal p_strText As String, ByVal p_strKey As String) As String
            Return EncryptText(p_strText, p_strKey)
        End Function

        ''' <summary>
        ''' Throws (FormatException or CryptographicException) for text that is no such cipher
        ''' text or was made with another key.
        ''' </summary>
        Public Function DecryptMD5(ByVal p_strCipherText As String, ByVal p_strKey As String) As String
            Return DecryptText(p_strCipherText, p_strKey)
        End Function

        ''' <summary>
        ''' A key valid for p_intDays days from today, unlocking the highest Op in p_enmFeatures.
        ''' Such a key always expires.
        ''' </summary>
        Public Function MakeDemoKey(ByVal p_strPrivateKey As String, ByVal p_intDays As Integer, ByVal p_enmFeatures As FeaturesUnlocked) As String

            Dim objSettings As New PGNewKeyProperties
            Dim intUnlockCode As Integer = 0

            For Each intCode As Integer In New Integer() {32, 16, 8, 4, 2}
                If (CInt(p_enmFeatures) And intCode) <> 0 Then
                    intUnlockCode = intCode
                    Exit For
                End If
            Next

            With objSettings
                .PrivateKey = p_strPrivateKey
                .UnlimitedDaysValid = False
                .DaysValid = p_intDays
                .DateExpires = Date.Today.AddDays(p_intDays)
                .UnlockCode = intUnlockCode
            End With

            Return MakeKey(objSettings)

        End Function

#End Region

#Region " Friend Methods (cipher) "

        Friend Shared Function EncryptText(ByVal p_strText As String, ByVal p_strKey As String) As String

            Dim bytPlain As Byte() = Encoding.UTF8.GetBytes(modMain.SafeString(p_strText))
            Dim bytPayload(bytPlain.Length + 3) As Byte

            ' Four bytes of the text's MD5 go first, so decrypting with another key is noticed.
            Array.Copy(HashMD5(bytPlain), bytPayload, 4)
            Array.Copy(bytPlain, 0, bytPayload, 4, bytPlain.Length)

            Using objCipher As SymmetricAlgorithm = MakeCipher(p_strKey)
                Using objTransform As ICryptoTransform = objCipher.CreateEncryptor()
                    Return Convert.ToBase64String(objTransform.TransformFinalBlock(bytPayload, 0, bytPayload.Length))
                End Using
            End Using

        End Function

        Friend Shared Function DecryptText(ByVal p_strCipherText As String, ByVal p_strKey As String) As String

            Dim bytCipher As Byte() = Convert.FromBase64String(modMain.SafeString(p_strCipherText))
            Dim bytPayload As Byte()

            Using objCipher As SymmetricAlgorithm = MakeCipher(p_strKey)
                Using objTransform As ICryptoTransform = objCipher.CreateDecryptor()
                    bytPayload = objTransform.TransformFinalBlock(bytCipher, 0, bytCipher.Length)
                End Using
            End Using

            If bytPayload.Length < 4 Then
                Throw New CryptographicException("The text could not be decrypted with this key.")
            End If
            Dim bytPlain(bytPayload.Length - 5) As Byte
            Array.Copy(bytPayload, 4, bytPlain, 0, bytPlain.Length)
            Dim bytCheck As Byte() = HashMD5(bytPlain)
            For intIndex As Integer = 0 To 3
                If bytCheck(intIndex) <> bytPayload(intIndex) Then
                    Throw New CryptographicException("The text could not be decrypted with this key.")
                End If
            Next

            Return Encoding.UTF8.GetString(bytPlain)

        End Function

#End Region

#Region " Friend Methods (keys) "

        ''' <summary>
        ''' One new key from the settings; throws on a blank private key.
        ''' </summary>
        Friend Shared Function MakeKey(ByVal p_objSettings As PGNewKeyProperties) As String

            Dim strPrivateKey As String = modMain.SafeString(p_objSettings.PrivateKey)
            Dim intMade As Integer = DayNumber(Date.Today)
            Dim intValidThrough As Integer = 0
            Dim intCodeIndex As Integer
            Dim ulngRandom As ULong = RandomBits()

            If strPrivateKey.Length = 0 Then
                Throw New ArgumentException("The private key cannot be blank.")
            End If

            ' Validity: unlimited (0), else DaysValid days from today, else DateExpires.
            If Not p_objSettings.UnlimitedDaysValid Then
                If p_objSettings.DaysValid > 0 Then
                    intValidThrough = Math.Min(CLng(intMade) + p_objSettings.DaysValid, 65535)
                Else
                    intValidThrough = DayNumber(p_objSettings.DateExpires)
                End If
                If intValidThrough < 1 Then intValidThrough = 1
            End If

            Select Case p_objSettings.UnlockCode
                Case 0 : intCodeIndex = 0
                Case 2 : intCodeIndex = 1
                Case 4 : intCodeIndex = 2
                Case 8 : intCodeIndex = 3
                Case 16 : intCodeIndex = 4
                Case 32 : intCodeIndex = 5
                Case Else
                    Throw New ArgumentException("The unlock code must be 0, 2, 4, 8, 16 or 32.")
            End Select

            If Not String.IsNullOrEmpty(p_objSettings.FreeformText) Then
                Return EncryptText(String.Join("|", New String() {mc_strFreeformMarker, intMade.ToString(), intValidThrough.ToString(), _
                                                                  intCodeIndex.ToString(), p_objSettings.MachineKey.ToString(), _
                                                                  ulngRandom.ToString(), p_objSettings.FreeformText}), strPrivateKey)
            End If

            Dim ulngData As ULong = (CULng(intMade) << 43) Or (CULng(intValidThrough) << 27) Or (CULng(intCodeIndex) << 24) Or ulngRandom
            Dim ulngCheck As ULong = CheckValue(strPrivateKey, ulngData, p_objSettings.MachineKey)
            Dim ulngMasked As ULong = ulngData Xor MaskValue(strPrivateKey, ulngCheck)

            Return FormatKey(ToBase36(ulngCheck, ulngMasked))

        End Function

        ''' <summary>
        ''' The facts of a key checked with the private key and machine code. Never throws: an
        ''' invalid key gives a ValidatedKey with only Key (the text given) set.
        ''' </summary>
        Friend Shared Function ReadKey(ByVal p_strPrivateKey As String, ByVal p_strKey As String, ByVal p_intMachineCode As Integer) As ValidatedKey

            Dim objKey As New ValidatedKey
            Dim strPrivateKey As String = modMain.SafeString(p_strPrivateKey)
            Dim strKey As String = modMain.SafeString(p_strKey).Trim()
            Dim strPlain As String = strKey.Replace("-", String.Empty).ToUpperInvariant()

            objKey.Key = modMain.SafeString(p_strKey)
            ' A blank private key validates nothing.
            If strPrivateKey.Length = 0 OrElse strKey.Length = 0 Then Return objKey

            Try
                If strPlain.Length = mc_intKeyLength Then
                    ReadPlainKey(objKey, strPrivateKey, strPlain, p_intMachineCode)
                Else
                    ReadFreeformKey(objKey, strPrivateKey, strKey, p_intMachineCode)
                End If
            Catch ex As Exception
                ' Garbage, or a freeform key made with another private key: not valid.
            End Try

            Return objKey

        End Function

#End Region

#Region " Private Methods "

        Private Shared Sub ReadPlainKey(ByVal p_objKey As ValidatedKey, ByVal p_strPrivateKey As String, ByVal p_strPlain As String, ByVal p_intMachineCode As Integer)

            Dim ulngCheck As ULong
            Dim ulngData As ULong

            If Not FromBase36(p_strPlain, ulngCheck, ulngData) Then Return
            ulngData = ulngData Xor MaskValue(p_strPrivateKey, ulngCheck)
            If CheckValue(p_strPrivateKey, ulngData, p_intMachineCode) <> ulngCheck Then Return

            SetFacts(p_objKey, CInt((ulngData >> 43) And &HFFFFUL), CInt((ulngData >> 27) And &HFFFFUL), CInt((ulngData >> 24) And 7UL))

        End Sub

        Private Shared Sub ReadFreeformKey(ByVal p_objKey As ValidatedKey, ByVal p_strPrivateKey As String, ByVal p_strKey As String, ByVal p_intMachineCode As Integer)

            Dim strFacts As String() = DecryptText(p_strKey, p_strPrivateKey).Split(New Char() {"|"c}, 7)

            If strFacts.Length <> 7 OrElse strFacts(0) <> mc_strFreeformMarker Then Return
            If CInt(strFacts(4)) <> p_intMachineCode Then Return

            p_objKey.FreeformText = strFacts(6)
            p_objKey.FreeformTextItems = New List(Of String)(strFacts(6).Split("|"c))
            SetFacts(p_objKey, CInt(strFacts(1)), CInt(strFacts(2)), CInt(strFacts(3)))

        End Sub

        Private Shared Sub SetFacts(ByVal p_objKey As ValidatedKey, ByVal p_intMade As Integer, ByVal p_intValidThrough As Integer, ByVal p_intCodeIndex As Integer)

            If p_intCodeIndex > 5 Then Return

            With p_objKey
                .DateCreated = m_dteEpoch.AddDays(p_intMade)
                .Expires = (p_intValidThrough <> 0)
                .DateValidThrough = If(.Expires, m_dteEpoch.AddDays(p_intValidThrough), Date.MaxValue)
                ' Features unlock in sequence: code index n sets Feature1 up to Feature n.
                .Feature1 = (p_intCodeIndex >= 1)
                .Feature2 = (p_intCodeIndex >= 2)
                .Feature3 = (p_intCodeIndex >= 3)
                .Feature4 = (p_intCodeIndex >= 4)
                .Feature5 = (p_intCodeIndex >= 5)
                .PublicKeyValidates = True
                .IsCurrentlyValid = (Not .Expires) OrElse (Date.Today <= .DateValidThrough)
            End With

        End Sub

        Private Shared Function DayNumber(ByVal p_dteDate As Date) As Integer
            Return CInt(Math.Max(0, Math.Min(65535, (p_dteDate.Date - m_dteEpoch).TotalDays)))
        End Function

        Private Shared Function RandomBits() As ULong
            Dim bytRandom(7) As Byte
            SyncLock m_objRandom
                m_objRandom.GetBytes(bytRandom)
            End SyncLock
            Return BitConverter.ToUInt64(bytRandom, 0) And &HFFFFFFUL
        End Function

        ''' <summary>44 bits of HMAC-MD5(private key) over the data bits and the machine code.</summary>
        Private Shared Function CheckValue(ByVal p_strPrivateKey As String, ByVal p_ulngData As ULong, ByVal p_intMachineCode As Integer) As ULong
            Dim bytMessage(11) As Byte
            BitConverter.GetBytes(p_ulngData).CopyTo(bytMessage, 0)
            BitConverter.GetBytes(p_intMachineCode).CopyTo(bytMessage, 8)
            Using objHmac As New HMACMD5(Encoding.UTF8.GetBytes(p_strPrivateKey))
                Return BitConverter.ToUInt64(objHmac.ComputeHash(bytMessage), 0) >> 20
            End Using
        End Function

        ''' <summary>59 keystream bits from the private key and the check value.</summary>
        Private Shared Function MaskValue(ByVal p_strPrivateKey As String, ByVal p_ulngCheck As ULong) As ULong
            Dim bytKey As Byte() = Encoding.UTF8.GetBytes("mask|" & p_strPrivateKey)
            Dim bytMessage(bytKey.Length + 7) As Byte
            bytKey.CopyTo(bytMessage, 0)
            BitConverter.GetBytes(p_ulngCheck).CopyTo(bytMessage, bytKey.Length)
            Return BitConverter.ToUInt64(HashMD5(bytMessage), 0) And mc_ulngDataMask
        End Function

        ''' <summary>20 base-36 digits of check * 2^59 + data, as four 32-bit limbs (most significant first).</summary>
        Private Shared Function ToBase36(ByVal p_ulngCheck As ULong, ByVal p_ulngData As ULong) As String

            Dim ulngHigh As ULong = p_ulngCheck >> 5
            Dim ulngLow As ULong = ((p_ulngCheck And 31UL) << 59) Or p_ulngData
            Dim ulngLimbs As ULong() = {ulngHigh >> 32, ulngHigh And &HFFFFFFFFUL, ulngLow >> 32, ulngLow And &HFFFFFFFFUL}
            Dim chrDigits(mc_intKeyLength - 1) As Char

            For intDigit As Integer = mc_intKeyLength - 1 To 0 Step -1
                Dim ulngRemainder As ULong = 0
                For intLimb As Integer = 0 To 3
                    Dim ulngCurrent As ULong = (ulngRemainder << 32) Or ulngLimbs(intLimb)
                    ulngLimbs(intLimb) = ulngCurrent \ 36UL
                    ulngRemainder = ulngCurrent Mod 36UL
                Next
                chrDigits(intDigit) = mc_strAlphabet(CInt(ulngRemainder))
            Next

            Return New String(chrDigits)

        End Function

        Private Shared Function FromBase36(ByVal p_strDigits As String, ByRef p_ulngCheck As ULong, ByRef p_ulngData As ULong) As Boolean

            Dim ulngLimbs(3) As ULong

            For Each chrDigit As Char In p_strDigits
                Dim intValue As Integer = mc_strAlphabet.IndexOf(chrDigit)
                If intValue < 0 Then Return False
                Dim ulngCarry As ULong = CULng(intValue)
                For intLimb As Integer = 3 To 0 Step -1
                    Dim ulngCurrent As ULong = ulngLimbs(intLimb) * 36UL + ulngCarry
                    ulngLimbs(intLimb) = ulngCurrent And &HFFFFFFFFUL
                    ulngCarry = ulngCurrent >> 32
                Next
            Next

            Dim ulngHigh As ULong = (ulngLimbs(0) << 32) Or ulngLimbs(1)
            Dim ulngLow As ULong = (ulngLimbs(2) << 32) Or ulngLimbs(3)
            ' Only numbers below 2^103 are keys.
            If ulngHigh >= (1UL << 39) Then Return False

            p_ulngCheck = (ulngHigh << 5) Or (ulngLow >> 59)
            p_ulngData = ulngLow And mc_ulngDataMask
            Return True

        End Function

        Private Shared Function FormatKey(ByVal p_strDigits As String) As String
            Return String.Join("-", New String() {p_strDigits.Substring(0, 5), p_strDigits.Substring(5, 5), _
                                                  p_strDigits.Substring(10, 5), p_strDigits.Substring(15, 5)})
        End Function

        Private Shared Function HashMD5(ByVal p_bytData As Byte()) As Byte()
            Using objMD5 As MD5 = MD5.Create()
                Return objMD5.ComputeHash(p_bytData)
            End Using
        End Function

        ''' <summary>AES keyed by the MD5 hash of the key; the IV comes from the key too, so the same inputs give the same text.</summary>
        Private Shared Function MakeCipher(ByVal p_strKey As String) As SymmetricAlgorithm
            Dim objCipher As New RijndaelManaged()
            objCipher.BlockSize = 128
            objCipher.Mode = CipherMode.CBC
            objCipher.Padding = PaddingMode.PKCS7
            objCipher.Key = HashMD5(Encoding.UTF8.GetBytes(modMain.SafeString(p_strKey)))
            objCipher.IV = HashMD5(Encoding.UTF8.GetBytes("iv|" & modMain.SafeString(p_strKey)))
            Return objCipher
        End Function

#End Region

    End Class

End Namespace
