Option Compare Text

Imports GALMEZA.SerialKeyMaker.Utility.API.classLicense

Imports System.IO

''' <summary>
''' PURPOSE: Work object for the UI classes.  Everything that needs to happen in this UI will pass
''' through this work object.
''' </summary>
''' <remarks></remarks>
Public Class classUIWorkerObject

#Region "Class Wide Declarations"

    Private m_objLogging As Utility.API.classLogging

    ''' <summary>
    ''' Only ever appended to ApplicationDataPath by SNFileName.
    ''' </summary>
    Private Const mc_strSNFileName As String = "PG_SerialKeyMaker.key"
    Private m_strApplicationDataPath As String = String.Empty

    ''' <summary>
    ''' The key name used to save information to the registry for the application
    ''' </summary>
    ''' <remarks></remarks>
    Private Const mc_strToggleHelpTipsVisibleState As String = "ToggleHelpTipsVisibleState"

    ''' <summary>
    ''' The key name used to save information to the registry for the application
    ''' </summary>
    ''' <remarks></remarks>
    Private Const mc_strPasswordCheckStateKeyName As String = "PasswordCheckState"

    ''' <summary>
    ''' The key name used to save information to the registry for the application
    ''' </summary>
    ''' <remarks></remarks>
    Private Const mc_strOptLimitedStateKeyName As String = "OptLimitedState"

    ''' <summary>
    ''' The key name used to save information to the registry for the application
    ''' </summary>
    ''' <remarks></remarks>
    Private Const mc_strOptLimited_DatePickerStateKeyName As String = "OptLimited_DatePickerState"

    ''' <summary>
    ''' The key name used to save information to the registry for the application
    ''' </summary>
    ''' <remarks></remarks>
    Private Const mc_strOptUnLimitedStateKeyName As String = "OptUnLimitedState"

    ''' <summary>
    ''' The key name used to save information to the registry for the application
    ''' </summary>
    ''' <remarks></remarks>
    Private Const mc_strNumMaximumValueKeyName As String = "NumMaximumValue"

    ''' <summary>
    ''' The key name used to save information to the registry for the application
    ''' </summary>
    ''' <remarks></remarks>
    Private Const mc_strNumKeysValueKeyName As String = "NumKeysValue"

    ''' <summary>
    ''' The key name used to save information to the registry for the application
    ''' </summary>
    ''' <remarks></remarks>
    Private Const mc_strOptFormat_CommaStateKeyName As String = "Format_CommaState"

    ''' <summary>
    ''' The key name used to save information to the registry for the application
    ''' </summary>
    ''' <remarks></remarks>
    Private Const mc_strOptExportDest_FileStateKeyName As String = "ExportDest_FileState"

    ''' <summary>
    ''' The key name used to save information to the registry for the application
    ''' </summary>
    ''' <remarks></remarks>
    Private Const mc_strOptFormat_PipeStateKeyName As String = "Format_PipeState"

    ''' <summary>
    ''' The key name used to save information to the registry for the application
    ''' </summary>
    ''' <remarks></remarks>
    Private Const mc_strFeatureLockingState_Key As String = "FeatureLockingState_Key"

    ''' <summary>
    ''' The key name used to save information to the registry for the application
    ''' </summary>
    ''' <remarks></remarks>
    Private Const mc_strFeatureLockingState_Feature1_Key As String = "FeatureLockingState_Feature1_Key"

    ''' <summary>
    ''' The key name used to save information to the registry for the application
    ''' </summary>
    ''' <remarks></remarks>
    Private Const mc_strFeatureLockingState_Feature2_Key As String = "FeatureLockingState_Feature2_Key"

    ''' <summary>
    ''' The key name used to save information to the registry for the application
    ''' </summary>
    ''' <remarks></remarks>
    Private Const mc_strFeatureLockingState_Feature3_Key As String = "FeatureLockingState_Feature3_Key"

    ''' <summary>
    ''' The key name used to save information to the registry for the application
    ''' </summary>
    ''' <remarks></remarks>
    Private Const mc_strFeatureLockingState_Feature4_Key As String = "FeatureLockingState_Feature4_Key"

    ''' <summary>
    ''' The key name used to save information to the registry for the application
    ''' </summary>
    ''' <remarks></remarks>
    Private Const mc_strFeatureLockingState_Feature5_Key As String = "FeatureLockingState_Feature5_Key"

    ''' <summary>
    ''' These names are the stored value names under the "PG_KeyGenerator" settings. Renaming
    ''' one makes values already saved under the old name unreachable, and the getter falls back
    ''' to its default.
    ''' </summary>
    Private Const mc_strLockToMachineCodeState_Key As String = "LockToMachineCodeState_Key"

    Private Const mc_strLockToMachineCodeText_Key As String = "LockToMachineCodeText_Key"
    Private Const mc_strFreeFormTextState_Key As String = "FreeFormTextState_Key"
    Private Const mc_strFreeFormText_Key As String = "FreeFormText_Key"

    ''' <summary>
    ''' Holds a full file name string, not a True/False flag.
    ''' </summary>
    Private Const mc_strLastExportedFileName As String = "LastExportedFileName"

    ''' <summary>
    ''' The salt and the text to encrypt are saved and read back as the user typed them.
    ''' </summary>
    Private Const mc_strEncryptTextFormSaltValue As String = "EncryptTextFormSaltValue"
    Private Const mc_strEncryptTextFormTextToEncryptValue As String = "EncryptTextFormTextToEncryptValue"

#End Region

#Region "Class Constructor"

    Public Sub New(ByVal p_objLogObject As Utility.API.classLogging, _
        ByVal p_strApplicationDataPath As String)

        ' Every catch block in this class logs through this object, so it must not be Nothing.
        m_objLogging = p_objLogObject
        ' Stored as given; SNFileName depends on its trailing separator.
        m_strApplicationDataPath = p_strApplicationDataPath

    End Sub

#End Region

#Region "Public Interface"

    Public ReadOnly Property SNFileName() As String
        Get
            ' Plain concatenation, so ApplicationDataPath must end with a path separator, or
            ' the file name runs into the last folder name.
            Return Me.ApplicationDataPath + mc_strSNFileName
        End Get
    End Property

    Public ReadOnly Property ApplicationDataPath() As String
        Get
            Return m_strApplicationDataPath
        End Get
    End Property

    Public ReadOnly Property LogObject() As Utility.API.classLogging
        Get
            Return m_objLogging
        End Get
    End Property

    Public Sub SaveToggleHelpTipsVisibleState(ByVal p_blnChecked As Boolean)
        Try
            ' Booleans are stored as their ToString text, "True" or "False". The getters
            ' depend on reading back exactly that form.
            SaveSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strToggleHelpTipsVisibleState, p_blnChecked.ToString())
        Catch ex As Exception
            LogObject.LogRuntimeError("classWork:SaveToggleHelpTipsVisibleState", ex.ToString(), ex.StackTrace)
        End Try
    End Sub

    Public Sub SaveTogglePasswordState(ByVal p_blnChecked As Boolean)
        Try
            SaveSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strPasswordCheckStateKeyName, p_blnChecked.ToString())
        Catch ex As Exception
            LogObject.LogRuntimeError("classWork:SaveTogglePasswordState", ex.ToString(), ex.StackTrace)
        End Try
    End Sub

    Public Function SaveOptLimitedState(ByVal p_blnState As Boolean) As Boolean
        Try
            SaveSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strOptLimitedStateKeyName, p_blnState.ToString())

        Catch ex As Exception
            LogObject.LogRuntimeError("classWork:SaveOptLimitedState", ex.ToString(), ex.StackTrace)

        End Try

    End Function

    Public Function SaveOptLimited_DatePickerState(ByVal p_blnState As Boolean) As Boolean
        Try
            SaveSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strOptLimited_DatePickerStateKeyName, p_blnState.ToString())

        Catch ex As Exception
            LogObject.LogRuntimeError("classWork:SaveOptLimited_DatePickerState", ex.ToString(), ex.StackTrace)

        End Try

    End Function


    Public Function SaveLastExportedFile(ByVal p_strFileName As String) As Boolean
        Try
            ' The name is saved as given, so Nothing or an empty string overwrites the
            ' previous name.
            SaveSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strLastExportedFileName, p_strFileName)

        Catch ex As Exception
            LogObject.LogRuntimeError("classWork:SaveLastExportedFile", ex.ToString(), ex.StackTrace)

        End Try

    End Function

    Public Function GetLastExportedFile() As String
        Dim strValue As String = String.Empty

        Try
            ' An empty string means no export name has been saved yet or the read failed.
            strValue = GetSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strLastExportedFileName, String.Empty)

        Catch ex As Exception
            LogObject.LogRuntimeError("classWork:GetLastExportedFile", ex.ToString(), ex.StackTrace)
        End Try

        Return strValue
    End Function

    ''' <summary>
    ''' PURPOSE: Generates the example code file based on the given keys.
    ''' </summary>
    ''' <param name="p_strPrivateKey"></param>
    ''' <remarks></remarks>
    Friend Sub GetCodeFile(ByVal p_strPrivateKey As String, ByRef p_strFileNameCS As String, ByRef p_strFileNameVB As String)
        Dim objCodeTemplate As GeneratedCodeTemplate
        Dim strGeneratedKey As String = String.Empty
        Dim strAnotherGeneratedKey As String = String.Empty
        Dim objFileWriter As StreamWriter = Nothing

        Try
            ' These names have no folder, so both files are created in the process's current
            ' directory and any existing file there is overwritten. They are set first so the
            ' caller gets the names even if a later step fails.
            p_strFileNameCS = "ExampleCodeGeneratedCS.skm"
            p_strFileNameVB = "ExampleCodeGeneratedVB.skm"

            'Generate a valid demo key to fill into the generated example code.
            strGeneratedKey = GetGeneratedKey(p_strPrivateKey, 1)
            strAnotherGeneratedKey = GetGeneratedKey(p_strPrivateKey, 0)

            'Get the code template structure.
            objCodeTemplate = New GeneratedCodeTemplate(p_strPrivateKey, strAnotherGeneratedKey, strGeneratedKey)

            'Write the sample code files out.
            'C# CODE Creation:
            objFileWriter = IO.File.CreateText(p_strFileNameCS)
            ' The C# file is closed before the VB file is opened, because the one writer
            ' variable is reused for both.
            objFileWriter.Write(objCodeTemplate.Code_Template_CS)
            objFileWriter.Close()

            'VB CODE Creation:
            objFileWriter = IO.File.CreateText(p_strFileNameVB)
            objFileWriter.Write(objCodeTemplate.Code_Template_VB)
            objFileWriter.Close()

        Catch ex As Exception
            ' A failure after the C# file is written leaves that file in place without the VB
            ' one.
            m_objLogging.LogRuntimeError(ex.Source, ex.Message, ex.StackTrace)

        Finally
            ' A writer whose Write failed is still open; its own failure to close is ignored.
            Try
                If objFileWriter IsNot Nothing Then objFileWriter.Close()
            Catch exClose As Exception
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' PURPOSE: Generates one sample demo key that will be placed in the generated code template.
    ''' </summary>
    ''' <param name="p_strPrivateKey"></param>
    ''' <remarks></remarks>
    Private Function GetGeneratedKey(ByVal p_strPrivateKey As String, _
        ByVal p_intOption As Integer) As String
        Dim strGeneratedKey As String = String.Empty
        Dim objLicense As Utility.API.classLicense

        Try
            objLicense = New Utility.API.classLicense(p_strPrivateKey, m_objLogging)

            ' The arguments 14 and FeaturesUnlocked.Op2 fix what every sample key holds;
            ' changing them changes the key embedded in both sample files.
            strGeneratedKey = objLicense.MakeDemoKey(p_strPrivateKey, 14, FeaturesUnlocked.Op2)

        Catch ex As Exception
            ' The placeholder text keeps the generated template readable when a key cannot be
            ' built from the given private key.
            strGeneratedKey = "[Your Generated License Key Would Go Here]"
            m_objLogging.LogRuntimeError(ex.Source, ex.Message, ex.StackTrace)

        End Try

        Return strGeneratedKey

    End Function

    Public Function GetOptLimitedState() As Boolean
        Dim blnReturn As Boolean = False

        Try
            ' GetSetting returns a String, and it is converted to Boolean implicitly. A saved
            ' value that is not a valid Boolean string throws here, and the catch leaves
            ' False.
            blnReturn = GetSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strOptLimitedStateKeyName, "False")

        Catch ex As Exception
            LogObject.LogRuntimeError("classWork:GetOptLimitedState", ex.ToString(), ex.StackTrace)

        End Try

        Return blnReturn
    End Function

    Public Function SaveOptFormat_CommaState(ByVal p_blnState As Boolean) As Boolean
        Try
            SaveSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strOptFormat_CommaStateKeyName, p_blnState.ToString())

        Catch ex As Exception
            LogObject.LogRuntimeError("classWork:SaveOptFormat_CommaState", ex.ToString(), ex.StackTrace)

        End Try
    End Function
    Public Function GetFormat_CommaState() As Boolean
        Dim blnReturn As Boolean = False

        Try
            blnReturn = GetSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strOptFormat_CommaStateKeyName, "False")

        Catch ex As Exception
            LogObject.LogRuntimeError("classWork:GetFormat_CommaState", ex.ToString(), ex.StackTrace)

        End Try

        Return blnReturn
    End Function

    Public Function SaveOptFormat_PipeState(ByVal p_blnState As Boolean) As Boolean
        Try
            SaveSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strOptFormat_PipeStateKeyName, p_blnState.ToString())

        Catch ex As Exception
            LogObject.LogRuntimeError("classWork:SaveOptFormat_PipeState", ex.ToString(), ex.StackTrace)

        End Try
    End Function

    Public Function GetFeatureLockingState(ByRef p_blnFeatureLockingState As Boolean, _
        ByRef p_blnFeature1 As Boolean, _
        ByRef p_blnFeature2 As Boolean, _
        ByRef p_blnFeature3 As Boolean, _
        ByRef p_blnFeature4 As Boolean, _
        ByRef p_blnFeature5 As Boolean) As Boolean
        Dim blnReturn As Boolean = False

        Try
            ' These values go through SafeBoolean rather than the implicit String-to-Boolean
            ' conversion used by the simpler getters.
            p_blnFeatureLockingState = Utility.API.SafeBoolean(GetSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strFeatureLockingState_Key, "False"))
            p_blnFeature1 = Utility.API.SafeBoolean(GetSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strFeatureLockingState_Feature1_Key, "False"))
            p_blnFeature2 = Utility.API.SafeBoolean(GetSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strFeatureLockingState_Feature2_Key, "False"))
            p_blnFeature3 = Utility.API.SafeBoolean(GetSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strFeatureLockingState_Feature3_Key, "False"))
            p_blnFeature4 = Utility.API.SafeBoolean(GetSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strFeatureLockingState_Feature4_Key, "False"))
            p_blnFeature5 = Utility.API.SafeBoolean(GetSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strFeatureLockingState_Feature5_Key, "False"))

            ' True only when all six values were read. On failure, the ByRef arguments already
            ' set keep their new values and the rest keep whatever the caller passed in.
            blnReturn = True

        Catch ex As Exception
            blnReturn = False
            LogObject.LogRuntimeError("classWork:GetFeatureLockingState", ex.ToString(), ex.StackTrace)

        End Try

        Return blnReturn

    End Function

    Public Function SaveFeatureLockingState(ByVal p_blnFeatureLockingState As Boolean, _
        ByVal p_blnFeature1 As Boolean, _
        ByVal p_blnFeature2 As Boolean, _
        ByVal p_blnFeature3 As Boolean, _
        ByVal p_blnFeature4 As Boolean, _
        ByVal p_blnFeature5 As Boolean) As Boolean
        Dim blnReturn As Boolean = False

        Try
            SaveSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strFeatureLockingState_Key, p_blnFeatureLockingState.ToString())
            SaveSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strFeatureLockingState_Feature1_Key, p_blnFeature1.ToString())
            SaveSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strFeatureLockingState_Feature2_Key, p_blnFeature2.ToString())
            SaveSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strFeatureLockingState_Feature3_Key, p_blnFeature3.ToString())
            SaveSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strFeatureLockingState_Feature4_Key, p_blnFeature4.ToString())
            SaveSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strFeatureLockingState_Feature5_Key, p_blnFeature5.ToString())

            ' True only when all six values were written. A failure partway leaves the earlier
            ' ones saved and the later ones unchanged.
            blnReturn = True

        Catch ex As Exception
            blnReturn = False
            LogObject.LogRuntimeError("classWork:SaveFeatureLockingState", ex.ToString(), ex.StackTrace)

        End Try

        Return blnReturn
    End Function

    Public Function SaveLockToMachineCodeState(ByVal p_blnLockToMachineCodeState As Boolean) As Boolean
        Dim blnReturn As Boolean = False

        Try
            SaveSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strLockToMachineCodeState_Key, p_blnLockToMachineCodeState.ToString())

            blnReturn = True

        Catch ex As Exception
            blnReturn = False
            ' The method name is taken at run time here, so the log entry follows the method
            ' if it is renamed.
            LogObject.LogRuntimeError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex.ToString(), ex.StackTrace)

        End Try

        Return blnReturn

    End Function

    Public Function GetLockToMachineCodeState() As Boolean
        Dim blnReturn As Boolean = False

        Try
            blnReturn = Utility.API.SafeBoolean(GetSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strLockToMachineCodeState_Key, "False"))

        Catch ex As Exception
            blnReturn = False
            LogObject.LogRuntimeError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex.ToString(), ex.StackTrace)

        End Try

        Return blnReturn

    End Function

    Public Function SaveLockToMachineCodeText(ByVal p_strLockToMachineCodeText As String) As Boolean
        Dim blnReturn As Boolean = False

        Try
            SaveSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strLockToMachineCodeText_Key, p_strLockToMachineCodeText)

            blnReturn = True

        Catch ex As Exception
            blnReturn = False
            LogObject.LogRuntimeError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex.ToString(), ex.StackTrace)

        End Try

        Return blnReturn

    End Function

    Public Function GetLockToMachineCodeText() As String

        Try
            ' An empty string is returned both when nothing is saved and when reading fails,
            ' so callers cannot tell the two apart.
            Return Utility.API.SafeString(GetSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strLockToMachineCodeText_Key, String.Empty))

        Catch ex As Exception
            LogObject.LogRuntimeError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex.ToString(), ex.StackTrace)
            Return String.Empty

        End Try

    End Function

    Public Function SaveFreeFormTextState(ByVal p_blnFreeFormTextState As Boolean) As Boolean
        Dim blnReturn As Boolean = False

        Try
            SaveSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strFreeFormTextState_Key, p_blnFreeFormTextState.ToString())

            blnReturn = True

        Catch ex As Exception
            blnReturn = False
            LogObject.LogRuntimeError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex.ToString(), ex.StackTrace)

        End Try

        Return blnReturn
    End Function

    Public Function GetFreeFormTextState() As Boolean
        Dim blnReturn As Boolean = False

        Try
            blnReturn = Utility.API.SafeBoolean(GetSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strFreeFormTextState_Key, "False"))

        Catch ex As Exception
            blnReturn = False
            LogObject.LogRuntimeError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex.ToString(), ex.StackTrace)

        End Try

        Return blnReturn

    End Function

    Public Function SaveFreeFormText_Text(ByVal p_strFreeFormText_Text As String) As Boolean
        Dim blnReturn As Boolean = False

        Try
            SaveSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strFreeFormText_Key, p_strFreeFormText_Text)

            blnReturn = True

        Catch ex As Exception
            blnReturn = False
            LogObject.LogRuntimeError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex.ToString(), ex.StackTrace)

        End Try

        Return blnReturn
    End Function

    Public Function GetFreeFormText_Text() As String
        Try
            ' An empty string is returned both when nothing is saved and when reading fails,
            ' so callers cannot tell the two apart.
            Return Utility.API.SafeString(GetSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strFreeFormText_Key, String.Empty))

        Catch ex As Exception
            LogObject.LogRuntimeError(System.Reflection.MethodInfo.GetCurrentMethod().Name, ex.ToString(), ex.StackTrace)
            Return String.Empty

        End Try

    End Function

    Public Function GetFormat_PipeState() As Boolean
        Dim blnReturn As Boolean = False

        Try
            blnReturn = GetSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strOptFormat_PipeStateKeyName, "False")

        Catch ex As Exception
            LogObject.LogRuntimeError("classWork:GetFormat_PipeState", ex.ToString(), ex.StackTrace)

        End Try

        Return blnReturn
    End Function

    Public Function GetExportDest_FileState() As Boolean
        Dim blnReturn As Boolean = False

        Try
            blnReturn = GetSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strOptExportDest_FileStateKeyName, "False")

        Catch ex As Exception
            LogObject.LogRuntimeError("classWork:GetExportDest_FileState", ex.ToString(), ex.StackTrace)

        End Try

        Return blnReturn
    End Function
    Public Function SaveOptExportDest_FileState(ByVal p_blnState As Boolean) As Boolean
        Try
            SaveSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strOptExportDest_FileStateKeyName, p_blnState.ToString())

        Catch ex As Exception
            ' This log entry uses the text "classWork:SaveOptFormat_CommaState", so a failure
            ' here is logged under that name rather than this method's.
            LogObject.LogRuntimeError("classWork:SaveOptFormat_CommaState", ex.ToString(), ex.StackTrace)

        End Try
    End Function

    Public Function SaveNumMaximumValue(ByVal p_strValue As String) As Boolean
        Try
            SaveSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strNumMaximumValueKeyName, p_strValue)

        Catch ex As Exception
            LogObject.LogRuntimeError("classWork:SaveNumMaximumValue", ex.ToString(), ex.StackTrace)

        End Try
    End Function
    Public Function GetNumMaximumValue() As String
        Dim strReturn As String = String.Empty

        Try
            ' "1" is returned only when no value is saved; if GetSetting throws, the caller
            ' gets an empty string instead.
            strReturn = GetSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strNumMaximumValueKeyName, "1")

        Catch ex As Exception
            LogObject.LogRuntimeError("classWork:GetNumMaximumValue", ex.ToString(), ex.StackTrace)

        End Try

        Return strReturn
    End Function

    Public Function SaveNumKeysValue(ByVal p_strValue As String) As Boolean
        Try
            SaveSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strNumKeysValueKeyName, p_strValue)

        Catch ex As Exception
            LogObject.LogRuntimeError("classWork:SaveNumKeysValue", ex.ToString(), ex.StackTrace)

        End Try

    End Function
    Public Function GetNumKeysValue() As String
        Dim strReturn As String = String.Empty

        Try
            ' "1" is returned only when no value is saved; if GetSetting throws, the caller
            ' gets an empty string instead.
            strReturn = GetSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strNumKeysValueKeyName, "1")

        Catch ex As Exception
            LogObject.LogRuntimeError("classWork:GetNumKeysValue", ex.ToString(), ex.StackTrace)

        End Try

        Return strReturn
    End Function

    Public Function SaveOptUnLimitedState(ByVal p_blnState As Boolean) As Boolean
        Try
            SaveSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strOptUnLimitedStateKeyName, p_blnState.ToString())

        Catch ex As Exception
            LogObject.LogRuntimeError("classWork:SaveOptUnLimitedState", ex.ToString(), ex.StackTrace)

        End Try

    End Function


    Public Function SaveEncryptTextFormSaltValue(ByVal p_strSaltValue As String) As Boolean
        Try
            SaveSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strEncryptTextFormSaltValue, p_strSaltValue)

        Catch ex As Exception
            LogObject.LogRuntimeError("classWork:SaveEncryptTextFormSaltValue", ex.ToString(), ex.StackTrace)

        End Try

    End Function

    Public Function GetEncryptTextFormSaltValue() As String
        Dim strReturn As String = String.Empty

        Try
            ' An empty string means no salt has been saved yet or the read failed.
            strReturn = GetSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strEncryptTextFormSaltValue, String.Empty)

        Catch ex As Exception
            LogObject.LogRuntimeError("classWork:GetEncryptTextFormSaltValue", ex.ToString(), ex.StackTrace)

        End Try

        Return strReturn
    End Function


    Public Function SaveEncryptTextFormTextToEncryptValue(ByVal p_strTextToEncryptValue As String) As Boolean
        Try
            SaveSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strEncryptTextFormTextToEncryptValue, p_strTextToEncryptValue)

        Catch ex As Exception
            LogObject.LogRuntimeError("classWork:SaveEncryptTextFormTextToEncryptValue", ex.ToString(), ex.StackTrace)

        End Try

    End Function

    Public Function GetEncryptTextFormTextToEncryptValue() As String
        Dim strReturn As String = String.Empty

        Try
            ' An empty string means no text has been saved yet or the read failed.
            strReturn = GetSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strEncryptTextFormTextToEncryptValue, String.Empty)

        Catch ex As Exception
            LogObject.LogRuntimeError("classWork:GetEncryptTextFormTextToEncryptValue", ex.ToString(), ex.StackTrace)

        End Try

        Return strReturn
    End Function


    Public Function GetOptUnLimitedState() As Boolean
        Dim blnReturn As Boolean = False

        Try
            blnReturn = GetSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strOptUnLimitedStateKeyName, "False")

        Catch ex As Exception
            LogObject.LogRuntimeError("classWork:GetOptUnLimitedState", ex.ToString(), ex.StackTrace)

        End Try

        Return blnReturn
    End Function
    Public Function GetOptLimited_DatePickerState() As Boolean
        Dim blnReturn As Boolean = False

        Try
            blnReturn = GetSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strOptLimited_DatePickerStateKeyName, "False")

        Catch ex As Exception
            LogObject.LogRuntimeError("classWork:GetOptLimited_DatePickerState", ex.ToString(), ex.StackTrace)

        End Try

        Return blnReturn
    End Function

    Public Function GetHelpTipsVisibleState() As Boolean
        Dim blnReturn As Boolean = True

        Try
            ' This is the only flag whose default is True, so help tips show when nothing has
            ' been saved yet and when reading fails.
            blnReturn = GetSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strToggleHelpTipsVisibleState, "True")

        Catch ex As Exception
            ' Reset explicitly because a failed conversion may leave the earlier True
            ' unchanged, and True is the intended fallback.
            blnReturn = True
            ' This log entry uses the text "classWork:GetTogglePasswordState", so a failure
            ' here is logged under that name rather than this method's.
            LogObject.LogRuntimeError("classWork:GetTogglePasswordState", ex.ToString(), ex.StackTrace)

        End Try

        Return blnReturn
    End Function
    Public Function GetTogglePasswordState() As Boolean
        Dim blnReturn As Boolean = False

        Try
            blnReturn = GetSetting("PG_KeyGenerator", gc_strSaveSectionName, mc_strPasswordCheckStateKeyName, "False")

        Catch ex As Exception
            LogObject.LogRuntimeError("classWork:GetTogglePasswordState", ex.ToString(), ex.StackTrace)

        End Try

        Return blnReturn
    End Function

    ''' <summary>
    ''' Wraps every line of p_strEntireText so no piece is longer than p_intMaxWitdth, where a
    ''' space allows it.
    ''' </summary>
    Public Function SetMaxWidth(ByVal p_strEntireText As String, _
        ByVal p_intMaxWitdth As Integer) As String
        Dim arrLines() As String

        Dim strReturn As String = String.Empty
        Dim strSingleLine As String

        Try

            ' Nothing or an empty string comes back unchanged, with no vbCrLf added.
            If Not String.IsNullOrEmpty(p_strEntireText) Then
                'Split the entire text into single lines.
                arrLines = p_strEntireText.Split({vbCrLf, vbLf, vbCr}, StringSplitOptions.None)

                'Cycle through for each split.
                For Each strSingleLine In arrLines
                    ' A CR LF pair, a lone LF and a lone CR each end one line, so "ab" & vbCrLf
                    ' & "cd" gives "ab", "cd". Each entry is re-joined with vbCrLf, and the
                    ' result always ends with one.
                    strReturn += SplitLine(strSingleLine, p_intMaxWitdth) + vbCrLf
                Next
            Else

                'Nothing needs to be done for these.
                strReturn = p_strEntireText
            End If

        Catch ex As Exception
            ' On any failure the caller gets the original text, not a partly wrapped result.
            strReturn = p_strEntireText
        End Try

        Return strReturn

    End Function

    ''' <summary>
    ''' Wraps one line at word boundaries by recursing on the remainder. It returns pieces
    ''' joined with vbCrLf, with no trailing vbCrLf.
    ''' </summary>
    Private Function SplitLine(ByVal p_strText As String, ByVal p_intMaxWitdth As Integer) As String
        Dim strLine As String = String.Empty
        Dim strReturn As String = String.Empty
        Dim strRest As String = String.Empty

        Try

            'Anything over the maximum length, split.
            If String.IsNullOrEmpty(p_strText) = False AndAlso p_strText.Length > p_intMaxWitdth Then
                ' Worked example at width 10 with "the quick brown fox": the first 11
                ' characters are "the quick b", the last space is at 9, so "the quick" is
                ' emitted and the rest becomes "brown fox". The character just past the width
                ' is taken in, so a space there still breaks the line at the full width.
                strLine = p_strText.Substring(0, p_intMaxWitdth + 1)

                'Go back and find the last space character and split to avoid splitting words.
                strLine = strLine.Substring(0, strLine.LastIndexOf(" "))

                strReturn = strLine + vbCrLf
                ' The + 1 skips the space at the break, so the next line does not start with
                ' it.
                strRest = p_strText.Substring(strLine.Length + 1)

                'Recursive call with the split off section of the string.
                strReturn += SplitLine(strRest, p_intMaxWitdth)
            Else
                ' Lines at or under the width, and Nothing or empty, pass through as they are.
                strReturn = p_strText
            End If
        Catch ex As Exception
            ' If the first p_intMaxWitdth + 1 characters hold no space, LastIndexOf gives -1
            ' and Substring throws, so this line and its rest come back unwrapped. A negative
            ' width ends the same way.
            strReturn = p_strText
        End Try

        Return strReturn
    End Function

#End Region

End Class
