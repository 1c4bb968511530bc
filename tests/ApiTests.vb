Imports System.IO
Imports System.Security.Cryptography
Imports System.Text.RegularExpressions
Imports GALMEZA.SerialKeyMaker.Utility.API
Imports GALMEZA.SerialKeyMaker.Utility.API.Extension

''' <summary>
''' The API library: key rules (InternalGenerateKey / GetValidatedKey), the text cipher, this
''' program's refused registration, the saved private key and logging.
''' </summary>
Public Class ApiTests

    ''' <summary>
    ''' Every key in these tests is made and checked with this private key. A different private key
    ''' must make the same key fail the public-key check.
    ''' </summary>
    Private Const mc_strPrivateKey As String = "My Private Key 42"

    ''' <summary>
    ''' Each call builds a fresh worker, with Nothing where MainFormTests passes a classLogging and
    ''' the temp folder as the path. A key made by one worker is checked by another, so a passing
    ''' check cannot rest on state held inside a single worker.
    ''' </summary>
    Private Shared Function NewWorker() As ExtensionWorkerObject
        Return New ExtensionWorkerObject(Nothing, Path.GetTempPath())
    End Function

    ''' <summary>
    ''' The private key is filled in only when the settings carry none, so a caller can still pass
    ''' another one. Only element 0 of the list that InternalGenerateKey returns is used.
    ''' </summary>
    Private Shared Function MakeOne(ByVal p_objSettings As PGNewKeyProperties) As String
        p_objSettings.PrivateKey = If(String.IsNullOrEmpty(p_objSettings.PrivateKey), mc_strPrivateKey, p_objSettings.PrivateKey)
        Return CStr(NewWorker().InternalGenerateKey(p_objSettings, "")(0))
    End Function

    <Fact>
    Public Sub EachValidityKind_RoundTrips()

        Dim objWorker As ExtensionWorkerObject = NewWorker()

        ' Limited days: valid through the day made plus DaysValid; checked in any case, without dashes.
        Dim strKey As String = MakeOne(New PGNewKeyProperties With {.DaysValid = 30})
        ' The readable form is four groups of five upper-case letters or digits joined by dashes,
        ' 23 characters in all.
        Assert.Matches("^[A-Z0-9]{5}(-[A-Z0-9]{5}){3}$", strKey)
        ' The key is passed in lower case and without dashes, so GetValidatedKey must normalise
        ' both before checking.
        Dim objKey As ValidatedKey = objWorker.GetValidatedKey(mc_strPrivateKey, strKey.Replace("-", "").ToLower())
        Assert.True(objKey.PublicKeyValidates AndAlso objKey.IsCurrentlyValid AndAlso objKey.Expires)
        Assert.Equal(Date.Today, objKey.DateCreated)
        ' DateValidThrough is the day made plus DaysValid. A key made on day D with DaysValid 30
        ' is valid through D+30.
        Assert.Equal(Date.Today.AddDays(30), objKey.DateValidThrough)

        ' Unlimited: never expires.
        objKey = objWorker.GetValidatedKey(mc_strPrivateKey, MakeOne(New PGNewKeyProperties With {.DaysValid = -1, .UnlimitedDaysValid = True}))
        Assert.True(objKey.IsCurrentlyValid)
        Assert.False(objKey.Expires)

        ' Expiry date: valid through DateExpires; one in the past gives a key that checks but has expired.
        objKey = objWorker.GetValidatedKey(mc_strPrivateKey, MakeOne(New PGNewKeyProperties With {.DateExpires = Date.Today.AddDays(10)}))
        Assert.True(objKey.IsCurrentlyValid AndAlso objKey.Expires)
        Assert.Equal(Date.Today.AddDays(10), objKey.DateValidThrough)

        ' A past expiry date still passes the public-key check: PublicKeyValidates covers the
        ' key's integrity, while IsCurrentlyValid adds the date test.
        objKey = objWorker.GetValidatedKey(mc_strPrivateKey, MakeOne(New PGNewKeyProperties With {.DateExpires = Date.Today.AddDays(-1)}))
        Assert.True(objKey.PublicKeyValidates AndAlso objKey.Expires)
        Assert.False(objKey.IsCurrentlyValid)

    End Sub

    ''' <summary>
    ''' Each unlock code is a power of two, and it unlocks its own feature and every lower one. Code
    ''' 8 gives Feature1 to Feature3, and code 0 gives none.
    ''' </summary>
    <Theory>
    <InlineData(0, 0)>
    <InlineData(2, 1)>
    <InlineData(4, 2)>
    <InlineData(8, 3)>
    <InlineData(16, 4)>
    <InlineData(32, 5)>
    Public Sub UnlockCode_UnlocksFeaturesInSequence(ByVal p_intUnlockCode As Integer, ByVal p_intFeatures As Integer)

        Dim objKey As ValidatedKey = NewWorker().GetValidatedKey(mc_strPrivateKey, MakeOne(New PGNewKeyProperties With {.DaysValid = 5, .UnlockCode = p_intUnlockCode}))

        Assert.True(objKey.IsCurrentlyValid)
        ' Expected flags are built from the count. With p_intFeatures = 3 the array is {True,
        ' True, True, False, False}.
        Assert.Equal({p_intFeatures >= 1, p_intFeatures >= 2, p_intFeatures >= 3, p_intFeatures >= 4, p_intFeatures >= 5}, _
                     {objKey.Feature1, objKey.Feature2, objKey.Feature3, objKey.Feature4, objKey.Feature5})

    End Sub

    <Fact>
    Public Sub MachineCode_GivesOneKeyThatChecksOnlyWithThatCode()

        Dim objWorker As ExtensionWorkerObject = NewWorker()
        ' NumberOfKeys is 5, but with a MachineKey set only one key comes back.
        Dim alKeys As ArrayList = objWorker.InternalGenerateKey(New PGNewKeyProperties With {.PrivateKey = mc_strPrivateKey, .DaysValid = 5, .NumberOfKeys = 5, .MachineKey = 12345}, "")

        Assert.Equal(1, alKeys.Count)
        ' The machine code takes part in the check. The matching code validates, while another
        ' code or no code fails even the public-key check.
        Assert.True(objWorker.GetValidatedKey(mc_strPrivateKey, CStr(alKeys(0)), 12345).IsCurrentlyValid)
        Assert.False(objWorker.GetValidatedKey(mc_strPrivateKey, CStr(alKeys(0)), 54321).PublicKeyValidates)
        Assert.False(objWorker.GetValidatedKey(mc_strPrivateKey, CStr(alKeys(0))).PublicKeyValidates)

        ' GetMachineCode returns a value from 1 to 99999 and gives the same value on a second
        ' call.
        Dim intCode As Integer = objWorker.GetMachineCode()
        Assert.InRange(intCode, 1, 99999)
        Assert.Equal(intCode, objWorker.GetMachineCode())

    End Sub

    <Fact>
    Public Sub FreeformText_IsHeldInTheKeyAndSplitIntoItems()

        Dim objWorker As ExtensionWorkerObject = NewWorker()
        Dim strKey As String = MakeOne(New PGNewKeyProperties With {.UnlimitedDaysValid = True, .UnlockCode = 4, .MachineKey = 777, .FreeformText = "Acme Ltd|Site 7|3 seats"})

        ' Freeform text is carried inside the key, so the key grows past the 23-character form.
        Assert.True(strKey.Length > 23)
        Dim objKey As ValidatedKey = objWorker.GetValidatedKey(mc_strPrivateKey, strKey, 777)
        ' UnlockCode 4 unlocks Feature1 and Feature2 only, as in the theory above, and unlimited
        ' days means Expires is False.
        Assert.True(objKey.IsCurrentlyValid AndAlso objKey.Feature2 AndAlso Not objKey.Feature3 AndAlso Not objKey.Expires)
        Assert.Equal("Acme Ltd|Site 7|3 seats", objKey.FreeformText)
        ' FreeformTextItems is FreeformText split at each '|'.
        Assert.Equal({"Acme Ltd", "Site 7", "3 seats"}, objKey.FreeformTextItems)

        ' The embedded text does not loosen the check: a wrong private key, or machine code 0 for
        ' a key bound to 777, fails.
        Assert.False(objWorker.GetValidatedKey("another key", strKey, 777).PublicKeyValidates)
        Assert.False(objWorker.GetValidatedKey(mc_strPrivateKey, strKey, 0).PublicKeyValidates)

    End Sub

    <Fact>
    Public Sub SeveralKeys_AreDistinctAndRaisedThroughKeysGenerated()

        Dim objWorker As ExtensionWorkerObject = NewWorker()
        Dim alRaised As ArrayList = Nothing
        ' The handler keeps the list that KeysGenerated raises, so it can be compared with the
        ' returned list below.
        AddHandler objWorker.KeysGenerated, Sub(p_alKeys As ArrayList) alRaised = p_alKeys

        Dim alKeys As ArrayList = objWorker.InternalGenerateKey(New PGNewKeyProperties With {.PrivateKey = mc_strPrivateKey, .DaysValid = 14, .NumberOfKeys = 200}, "")

        Assert.Equal(200, alKeys.Count)
        ' All 200 keys made in one call are distinct.
        Assert.Equal(200, alKeys.ToArray().Distinct().Count())
        ' The event hands out the same ArrayList object that InternalGenerateKey returns.
        Assert.Same(alKeys, alRaised)
        Assert.All(alKeys.Cast(Of String)(), Sub(s) Assert.True(objWorker.GetValidatedKey(mc_strPrivateKey, s).IsCurrentlyValid))

    End Sub

    <Fact>
    Public Sub BadKeysAndBlankPrivateKey_ValidateNothing()

        Dim objWorker As ExtensionWorkerObject = NewWorker()
        Dim strKey As String = MakeOne(New PGNewKeyProperties With {.UnlimitedDaysValid = True, .UnlockCode = 32})
        ' The character at index 7 (third of the second group) is swapped for "A", or for "B" when
        ' it already is "A", so exactly one character differs from the real key.
        Dim strTampered As String = If(strKey(7) = "A"c, "B", "A") & ""
        strTampered = strKey.Substring(0, 7) & strTampered & strKey.Substring(8)

        ' The cases are: a one-character change, a wrong private key, no private key, text that is
        ' no key, a well-formed key that was never generated, and no key at all.
        For Each objCase As String() In {New String() {mc_strPrivateKey, strTampered}, New String() {"another key", strKey}, _
                                          New String() {"", strKey}, New String() {mc_strPrivateKey, "not a key at all"}, _
                                          New String() {mc_strPrivateKey, "ZZZZZ-ZZZZZ-ZZZZZ-ZZZZZ"}, New String() {mc_strPrivateKey, ""}}
            Dim objKey As ValidatedKey = objWorker.GetValidatedKey(objCase(0), objCase(1))
            ' A failed key reports False for every flag, not only for PublicKeyValidates. The key
            ' text is the assertion message.
            Assert.False(objKey.PublicKeyValidates OrElse objKey.IsCurrentlyValid OrElse objKey.Feature1, objCase(1))
            ' Key echoes the input exactly, even when the input did not validate.
            Assert.Equal(objCase(1), objKey.Key)
        Next

        ' Generating with only DaysValid set, and no private key, throws an ArgumentException or a
        ' subclass of it.
        Assert.ThrowsAny(Of ArgumentException)(Sub() objWorker.InternalGenerateKey(New PGNewKeyProperties With {.DaysValid = 5}, ""))

    End Sub

    <Fact>
    Public Sub MakeDemoKey_ExpiresAfterTheDaysWithTheFeatures()

        ' MakeDemoKey with 14 days and Op2 must match a generated key that unlocks features up to
        ' Feature2 and expires 14 days from today.
        Dim strKey As String = New classLicense(mc_strPrivateKey, Nothing).MakeDemoKey(mc_strPrivateKey, 14, classLicense.FeaturesUnlocked.Op2)
        Dim objKey As ValidatedKey = NewWorker().GetValidatedKey(mc_strPrivateKey, strKey)

        Assert.True(objKey.IsCurrentlyValid AndAlso objKey.Expires AndAlso objKey.Feature2 AndAlso Not objKey.Feature3)
        Assert.Equal(Date.Today.AddDays(14), objKey.DateValidThrough)

    End Sub

    <Fact>
    Public Sub EncryptMD5_RoundTripsAndRefusesOtherKeysAndGarbage()

        Dim objTool As New classLicenseTool(NewWorker(), Nothing)
        ' The input includes a non-ASCII character, so the round trip also covers text encoding.
        Dim strCipher As String = objTool.EncryptMD5("Secret text ü", "key one")

        Assert.NotEqual("Secret text ü", strCipher)
        ' classLicense decrypts what classLicenseTool encrypts, so the two classes share one
        ' cipher format.
        Assert.Equal("Secret text ü", New classLicense().DecryptMD5(strCipher, "key one"))
        ' EncryptInternally is deterministic: the same text and key always give the same output.
        Assert.Equal(objTool.EncryptInternally("a", "b"), objTool.EncryptInternally("a", "b"))
        ' A wrong key surfaces as a CryptographicException. Text that is not valid cipher text
        ' fails earlier, with a FormatException.
        Assert.ThrowsAny(Of CryptographicException)(Function() objTool.DecryptMD5(strCipher, "key two"))
        Assert.ThrowsAny(Of FormatException)(Function() objTool.DecryptMD5("YOUR_PUBLIC_HEX", ""))

    End Sub

    <Fact>
    Public Sub StoredSettings_RegistrationRefusedAndPrivateKeyNotPlain()

        Dim objWorker As ExtensionWorkerObject = NewWorker()
        ' Both stored settings are read first so that Finally can put them back and leave the
        ' user's real values untouched.
        Dim strOldSerial As String = GetSetting("PG_KeyGenerator", "Settings", "SerialNumber", "")
        Dim strOldPrivate As String = GetSetting("PG_KeyGenerator", "Settings", "PrivateKey", "")
        Try
            ' Even a well-formed key is refused: the program's internal private key is not in this source.
            Dim strKey As String = MakeOne(New PGNewKeyProperties With {.UnlimitedDaysValid = True, .UnlockCode = 8})
            ' The save reports success, but the stored value differs from the key, so the key is
            ' not kept in plain text.
            Assert.True(objWorker.SaveKeyToRegistryEncrypted(strKey))
            Assert.NotEqual(strKey, GetSetting("PG_KeyGenerator", "Settings", "SerialNumber", ""))
            ' The key reads back unchanged, yet it fails validation, because the program checks it
            ' with its own private key.
            Dim objKey As ValidatedKey = objWorker.GetValidatedKeyFromRegistry()
            Assert.Equal(strKey, objKey.Key)
            Assert.False(objKey.PublicKeyValidates OrElse objKey.IsCurrentlyValid)
            Assert.False(objWorker.GetValidatedKeyByKey(strKey).IsCurrentlyValid)

            ' SaveHashedKey stores the private key in a form that does not contain it, and
            ' ReadHashedKey recovers the original.
            objWorker.SaveHashedKey(mc_strPrivateKey)
            Assert.DoesNotContain(mc_strPrivateKey, GetSetting("PG_KeyGenerator", "Settings", "PrivateKey", ""))
            Assert.Equal(mc_strPrivateKey, objWorker.ReadHashedKey())
            ' A stored value that cannot be read back makes ReadHashedKey return an empty string
            ' instead of throwing.
            SaveSetting("PG_KeyGenerator", "Settings", "PrivateKey", "unreadable")
            Assert.Equal("", objWorker.ReadHashedKey())
        Finally
            RestoreSetting("SerialNumber", strOldSerial)
            RestoreSetting("PrivateKey", strOldPrivate)
        End Try

    End Sub

    ''' <summary>
    ''' GetSetting returns "" both for a missing setting and for a blank one, so a value that was
    ''' empty before the test is deleted rather than saved as "".
    ''' </summary>
    Private Shared Sub RestoreSetting(ByVal p_strName As String, ByVal p_strOldValue As String)
        If p_strOldValue.Length > 0 Then
            SaveSetting("PG_KeyGenerator", "Settings", p_strName, p_strOldValue)
        Else
            DeleteSetting("PG_KeyGenerator", "Settings", p_strName)
        End If
    End Sub

    <Fact>
    Public Sub Logging_AppendsStampedLinesOnlyWhileEnabled()

        ' A new folder name on each run keeps earlier runs' log files out of the counts below.
        Dim strFolder As String = Path.Combine(Path.GetTempPath(), "apitests_" & Guid.NewGuid().ToString("N"))
        ' The folder does not exist yet. Reading test.log later proves that classLogging creates
        ' it.
        Dim objLog As New classLogging(Path.Combine(strFolder, "test.log"))
        Try
            objLog.LogToFile("first")
            ' LogRuntimeError writes two lines: "Source: Message" and then the stack text.
            objLog.LogRuntimeError("Source1", "Message1", "Stack1")
            objLog.LoggingIsEnabled = False
            objLog.LogToFile("not written")
            objLog.LoggingIsEnabled = True
            ' With hourly names turned on, later writes go to test_<date>_<suffix>.log, so
            ' test.log keeps exactly three lines.
            objLog.UseHourlyLoggingFilename = True
            objLog.LogToFile("hourly")

            Dim strLines As String() = File.ReadAllLines(Path.Combine(strFolder, "test.log"))
            ' Each line is a timestamp, two spaces, and then the text.
            Assert.Matches("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d  first$", strLines(0))
            Assert.Contains("Source1: Message1", strLines(1))
            Assert.Contains("Stack1", strLines(2))
            Assert.Equal(3, strLines.Length)
            Assert.Single(Directory.GetFiles(strFolder, "test_" & Date.Now.ToString("yyyy-MM-dd") & "_*.log"))

            ' A log file that cannot be written does not throw into the caller.
            Dim objBadLog As New classLogging(Path.Combine(strFolder, "test.log", "sub.log"))
            objBadLog.LogToFile("x")
            ' The failure is swallowed and logging turns itself off.
            Assert.False(objBadLog.LoggingIsEnabled)
        Finally
            Directory.Delete(strFolder, True)
        End Try

    End Sub

    <Fact>
    Public Sub SafeConversions_FallBackForBadText()

        ' SafeString maps Nothing to "" and formats other values as text.
        Assert.Equal({"", "7"}, {Utility.API.SafeString(Nothing), Utility.API.SafeString(7)})
        ' SafeInteger ignores surrounding spaces, but any other stray character gives 0, as does
        ' Nothing.
        Assert.Equal({12, 0, 0}, {Utility.API.SafeInteger(" 12 "), Utility.API.SafeInteger("12a"), Utility.API.SafeInteger(Nothing)})
        ' SafeBoolean accepts only true/false text. "1" gives False.
        Assert.Equal({True, False, False}, {Utility.API.SafeBoolean("true"), Utility.API.SafeBoolean("1"), Utility.API.SafeBoolean(Nothing)})

    End Sub

End Class
