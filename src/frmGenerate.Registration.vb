' Implements the form's own registration and trial-licence handling. A per-user registry marker
' decides whether this is the first run. On the first run a 30-unit demo key is built, encrypted
' and stored with SaveSetting, and every start then ends in the frmNag dialog. The validated key
' is re-read from the worker object on each GetInternalValidatedKey call, so the checks always see
' the current registry state. Every key operation derives its working key through the same chain:
' NonPublicHex decrypts PublicHex, that result decrypts EncryptedInternalPrivateKey, and the
' outcome is the key actually used.
Option Compare Text
#Region "References Block"
Imports System.Drawing
Imports System.Runtime
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports GALMEZA.SerialKeyMaker.Utility.API
Imports GALMEZA.SerialKeyMaker.Utility.API.Extension
#End Region
Partial Public Class frmGenerate
    Inherits System.Windows.Forms.Form

#Region "Private Variables"
#End Region
    ''' <summary>
    ''' Without an extension worker this returns a freshly constructed ValidatedKey rather than
    ''' Nothing, so callers can read its flags without a null check.
    ''' </summary>
    Private Function GetInternalValidatedKey() As GALMEZA.SerialKeyMaker.Utility.API.ValidatedKey
        Dim objValidKey As GALMEZA.SerialKeyMaker.Utility.API.ValidatedKey

        ' Each call re-reads from the worker, so callers that test several properties trigger one
        ' read per access.
        If (Not Me.m_objExtensionWorkerObject Is Nothing) Then
            objValidKey = Me.m_objExtensionWorkerObject.GetValidatedKeyFromRegistry()
        Else
            objValidKey = New GALMEZA.SerialKeyMaker.Utility.API.ValidatedKey()
        End If
        Return objValidKey
    End Function

#Region "Private Hexadecimal Functions"
    Private ReadOnly Property PublicHex As String
        Get
            Return "YOUR_PUBLIC_HEX"
        End Get
    End Property
    Private ReadOnly Property NonPublicHex As String
        Get
            Return GALMEZA.SerialKeyMaker.Utility.API.Extension.PGUtils.Reverse()
        End Get
    End Property
    Private ReadOnly Property EncryptedInternalPrivateKey As String
        Get
            Return "YOUR_ENCRYPTED_INTERNAL_PRIVATE_KEY"
        End Get
    End Property
#End Region
    ''' <summary>
    ''' For values 1 to 5 this shows the nag dialog typed by that value, but only when Feature3 is
    ''' off or the key expires. Any other value shows nothing. The Boolean returned does not depend
    ''' on p_intFunction: it is recomputed afterwards from IsCurrentlyValid and Expires alone.
    ''' </summary>
    Private Function ShowNagScreen_Functionality(ByVal p_intFunction As Integer) As Boolean

        Dim blnShowNagScreen As Boolean
        Dim intTypeNag As Integer

        intTypeNag = 0
        blnShowNagScreen = False

        ' Or (not OrElse) evaluates both sides, so the key is read twice here even when Feature3
        ' is already False.
        If (GetInternalValidatedKey().Feature3 = False) Or (GetInternalValidatedKey().Expires = True) Then
            Select Case p_intFunction
                Case 1  'Set No key as the key by mistake

                    intTypeNag = 1
                    blnShowNagScreen = False
                Case 2  'Set Machine key as the key by mistake

                    intTypeNag = 2
                    blnShowNagScreen = False
                Case 3  'Use Wrapper
                    intTypeNag = 3
                    blnShowNagScreen = False

                Case 4  'Render vbNet Code
                    intTypeNag = 4
                    blnShowNagScreen = False

                Case 5  'Render Delphi Code
                    intTypeNag = 5
                    blnShowNagScreen = False

                ' Only here does blnShowNagScreen become True, and that is what suppresses the
                ' dialog below.
                Case Else   'Default

                    blnShowNagScreen = True

            End Select

            ' The flag means "skip the dialog" when True, which is the reverse of its meaning in
            ' the returned result.
            If blnShowNagScreen = False Then
                'Show the Nag Form
                m_frmNagFrm = New frmNag(Me.PurchaseURL, Me.LogObject, GetInternalValidatedKey(), intTypeNag)
                m_frmNagFrm.ShowDialog()
            End If
        End If

        ' Example: a key with Expires = True returns False even if it is currently valid; only a
        ' valid, non-expiring key returns True.
        If (GetInternalValidatedKey.IsCurrentlyValid = False) OrElse (GetInternalValidatedKey.Expires = True) Then
            blnShowNagScreen = False
        Else
            blnShowNagScreen = True
        End If

        Return blnShowNagScreen

    End Function
    ''' <summary>
    ''' Every branch sets blnAllowLogin to True, so this always returns True. What differs is the
    ''' nag type passed to the dialog: 0 on a first run, -1 for an expired expiring key, and 1
    ''' otherwise.
    ''' </summary>
    Private Function ShowNagScreen() As Boolean
        ' Key has 4 states
        '   Demo Key (bytFlags_Internal = 8, dteExpirationDate_Internal < Now())
        '   Full Key (bytFlags_Internal = 4)
        '   Expired Demo + Full Key (bytFlags_Internal = 8+4), dteExpirationDate_Internal is expired Now() 
        '   Expiring + Full Key (bytFlags_Internal = 8+4), dteExpirationDate_Internal > Now()
        ' Keys can be generated with an expiration date (30 day trial for example), that key is Demo+Full. as an example
        ' START-UP: 
        'The very very first action the application will check is "is this the first run EVER" by checking system settings.
        'The second time the app is run, the system settings and strDemoKey should exist.
        ' Cases covered
        ' 1. Very first run EVER
        '       Setup Demo Key/Register
        '       Show Nag Screen
        ' 2. Non Functional subroutine / Run #1, #2, ...
        '       Load Cached Key + Show Nag Screen 
        ' 3. Functional subroutine
        '       Mark permissions
        '       Show Nag Screen
        Dim blnAllowLogin As Boolean = False
        Dim intTypeNag As Integer = -2

        If (Me.NewRun()) Then
            ' The marker is written before the demo key, so if saving the demo key fails, later
            ' runs are still no longer treated as first runs.
            Me.SaveNewRun()
            Me.SaveDemoKey()
            intTypeNag = 0
            blnAllowLogin = True
        ElseIf (GetInternalValidatedKey().Expires = True) AndAlso (GetInternalValidatedKey().IsCurrentlyValid = False) Then
            intTypeNag = -1
            Me.SetMainForm()
            blnAllowLogin = True
        Else
            intTypeNag = 1
            blnAllowLogin = True
        End If
        m_frmNagFrm = New frmNag(Me.PurchaseURL, Me.LogObject, GetInternalValidatedKey(), intTypeNag)
        m_frmNagFrm.ShowDialog()

        Return blnAllowLogin

    End Function
    ''' <summary>
    ''' Exceptions from building or storing the demo key are logged through m_objLogObject directly,
    ''' so LogObject must have been read before this runs.
    ''' </summary>
    Private Function SaveDemoKey() As Boolean
        Dim blnKeySaved As Boolean = False
        Try
            SaveKeyToRegistryEncrypted(Me.MakeDemoKey())
            blnKeySaved = True
        Catch ex As Exception
            blnKeySaved = False
            m_objLogObject.LogRuntimeError("frmGenerate:SaveDemoKey", "Error saving key" & vbNewLine & ex.ToString(), ex.StackTrace)
        End Try

        Return blnKeySaved
    End Function
    ''' <summary>
    ''' SaveSetting writes under the Visual Basic per-user program-settings registry area. Any
    ''' exception becomes a False result without logging.
    ''' </summary>
    Private Function SaveKeyToRegistryEncrypted(ByVal p_strInternalSerialKey As String) As Boolean
        Dim blnKeySaved As Boolean = False
        Dim strEncryptedKey As String = String.Empty
        Dim strEncryptedPublicKey As String = String.Empty
        Dim strEncryptedNonPublicKey As String = String.Empty

        Try

            strEncryptedKey = Me.InternalEncryptKey(p_strInternalSerialKey)


            ' Set Value of key
            SaveSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strInternalRegistrationKeyName, strEncryptedKey)
            blnKeySaved = True
        Catch ex As Exception
            blnKeySaved = False
        Finally

        End Try
        Return blnKeySaved
    End Function
    ''' <summary>
    ''' InternalDecryptKey derives its key through the identical three-step chain, so these two
    ''' methods form the read/write pair for the stored key.
    ''' </summary>
    Friend Function InternalEncryptKey(ByVal p_strKey As String) As String
        Dim objLicense As New classLicense()
        Return objLicense.EncryptMD5(p_strKey, _
                                objLicense.DecryptMD5(Me.EncryptedInternalPrivateKey, _
                                                    objLicense.DecryptMD5(Me.PublicHex, GALMEZA.SerialKeyMaker.Utility.API.modMain.SafeString(Me.NonPublicHex))))
    End Function
    Friend Function InternalDecryptKey(ByVal p_strEncryptedKey As String) As String
        Dim objLicense As New classLicense(Me.LogObject)
        Return objLicense.DecryptMD5(p_strEncryptedKey, _
                                objLicense.DecryptMD5(Me.EncryptedInternalPrivateKey, _
                                                    objLicense.DecryptMD5(Me.PublicHex, GALMEZA.SerialKeyMaker.Utility.API.modMain.SafeString(Me.NonPublicHex))))
    End Function
    Private Function MakeDemoKey() As String
        Dim strPrivateKey As String = String.Empty
        Dim strEncryptedPrivate As String = String.Empty
        Dim objLicense As New classLicense()

        strEncryptedPrivate = Me.EncryptedInternalPrivateKey
        ' The decrypted private key exists only in this local and is passed straight to the
        ' demo-key builder.
        strPrivateKey = objLicense.DecryptMD5(strEncryptedPrivate, objLicense.DecryptMD5(Me.PublicHex, GALMEZA.SerialKeyMaker.Utility.API.modMain.SafeString(Me.NonPublicHex)))
        ' The arguments 30 and AppExpires make the generated key an expiring one, which the
        ' Expires checks elsewhere then pick up.
        Dim strDemoKey As String = objLicense.MakeDemoKey(strPrivateKey, _
                                                        30, _
                                                        classLicense.FeaturesUnlocked.AppExpires)
        Return strDemoKey
    End Function
    ''' <summary>
    ''' Stores the encrypted marker that NewRun later compares against. Returns False and logs on
    ''' failure.
    ''' </summary>
    Private Function SaveNewRun() As Boolean

        Dim blnKeySaved As Boolean = False
        Dim strKeyValue As String = String.Empty
        Try

            Dim objInternalLicenseTool As New classLicenseTool(m_objExtensionWorkerObject, m_objLogObject)
            strKeyValue = objInternalLicenseTool.EncryptInternally(m_strVirginMaskers, m_strVirginMarker)
            Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\RunOnce\4.0.0.2\", "RunnOft", strKeyValue)
            blnKeySaved = True
        Catch ex As Exception
            blnKeySaved = False
            m_objLogObject.LogRuntimeError("frmGenerate:SaveNewRun", "Error setting key" & vbNewLine & ex.ToString(), ex.StackTrace)
        Finally

        End Try
        Return blnKeySaved
    End Function
    ''' <summary>
    ''' A run is new when the stored value differs from a fresh encryption of the same marker
    ''' fields, including when the value is absent. Under Option Compare Text that comparison
    ''' ignores case.
    ''' </summary>
    Private Function NewRun() As Boolean
        Dim blnNewRun As Boolean = False
        Dim objKeyValue As Object = Nothing
        Dim intReturnValue As Integer = -1
        Dim objInternalLicenseTool As classLicenseTool
        ' If the read throws, objKeyValue stays Nothing and the comparison below still runs
        ' against it.
        Try
            objKeyValue = Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\RunOnce\4.0.0.2\", "RunnOft", String.Empty)

        Catch ex As Exception
            blnNewRun = False
            m_objLogObject.LogRuntimeError("frmGenerate:NewRun", "Error Getting objKeyValue" & vbNewLine & ex.ToString(), ex.StackTrace)
        End Try
        Try
            Dim strKeyValue As String = CType(objKeyValue, String)
            objInternalLicenseTool = New classLicenseTool(m_objExtensionWorkerObject, m_objLogObject)
            blnNewRun = (strKeyValue <> objInternalLicenseTool.EncryptInternally(m_strVirginMaskers, m_strVirginMarker))
        Catch ex As Exception
            blnNewRun = False
            m_objLogObject.LogRuntimeError("frmGenerate:NewRun", "Error Setting strKeyValue" & vbNewLine & ex.ToString(), ex.StackTrace)
        Finally
            'Close license object
            Try
                objInternalLicenseTool = Nothing
            Catch ex As Exception
            End Try

        End Try

        Return blnNewRun
    End Function
#Region "Form wide variables"
    ''' <summary>
    ''' The wrapper form is built once, with the private-key text present at first access. Later
    ''' edits to txtPrivateKey reach it only if the setter clears or replaces the cached instance.
    ''' </summary>
    Public Property FormLicenseWrapper() As frmWrapper
        Get
            If (m_frmLicenseWrapper Is Nothing) Then
                m_frmLicenseWrapper = New frmWrapper(m_objExtensionWorkerObject, m_objUIWorkerObject, Me.txtPrivateKey.Text)
            End If
            Return m_frmLicenseWrapper
        End Get
        Set(value As frmWrapper)
            m_frmLicenseWrapper = value
        End Set
    End Property
    ''' <summary>
    ''' Created lazily with file logging on and console, trace and hourly file names off. Code that
    ''' uses m_objLogObject directly relies on this getter having run first.
    ''' </summary>
    Public ReadOnly Property LogObject() As classLogging
        Get
            If (m_objLogObject Is Nothing) Then
                m_objLogObject = New classLogging(m_strLogFileAndPath)
                m_objLogObject.LoggingIsEnabled = True
                m_objLogObject.ConsoleIsOn = False
                m_objLogObject.TraceIsOn = False
                m_objLogObject.UseHourlyLoggingFilename = False
            End If
            Return m_objLogObject
        End Get
    End Property
    ''' <summary>
    ''' Each get reassigns the backing field before returning it, so the field always matches the
    ''' constant after any read.
    ''' </summary>
    Private ReadOnly Property UpdateURL As String
        Get
            'Used for updating
            m_strUpdateURL = "http://www.productsite.example/updates/version4.0.0.2/version.htm"
            Return m_strUpdateURL
        End Get
    End Property
    Private ReadOnly Property PurchaseURL As String
        Get
            'Used for order
            m_strPurchaseURL = "http://www.productsite.example/buy_now.htm"
            Return m_strPurchaseURL
        End Get
    End Property
    Private ReadOnly Property WebsiteBase As String
        Get
            'Used for modifying code (just to stay compliant)
            m_strWebsiteBase = "http://www.productsite.example/"
            Return m_strWebsiteBase
        End Get
    End Property
#End Region
End Class
