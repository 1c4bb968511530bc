Option Compare Text

Imports System.Reflection

''' <summary>
''' Purpose: Checks to see if the executing assembly contains an embedded
'''          assembly and replaces the default assembly loading routine
'''          with a private one that load the specified embedded assembly if
'''          it is specified by an assembly link.
'''          
'''          *************************************************************
'''          Its important that any managers or Helper classes that load
'''          at the start of your application make no direct reference
'''          to this class otherwise those classes will be jitted before the
'''          embedded assemblies have been loaded and will fail.
'''         *************************************************************
'''         
''' To Use:  1] Call Initialize from Sub Main
'''             before you call any other part of your application.
'''          2] This provides an event handler for failure to load an assembly
'''             so that we can load the embedded assembly, this event handler
'''             is added to the current AppDomain from Sub main.
'''          3] When Net tries to load the embedded assembly it will invoke the 
'''             handler to find the assembly, we check the resource.
'''         
'''          With this method VB will automatically can skip the JIT compiling
'''          for sub and function with embedded calls.
'''          
'''          MORE INFO:
'''          This is only needed if you are including embedded assemblies in
'''          your project. Simply add this module to your project and call
'''          EmbeddedAssemblyHelper.Initialize() from the start of your Startup project.
''' </summary>
''' <remarks></remarks>
Public Class EmbeddedAssemblyHelper
    ''' <summary>
    ''' All members are Shared; the private constructor stops instances from being created.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Call this sub from the START of your Shared New sub
    ''' for your project. This wire ups up the AppDomain AssemblyResolve
    ''' event to our shared LoadEmbeddedAssembly routine
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub Initialize()
        'Wire-up our AssemblyResolve handler before any
        'other code is executed. If the Handles keyword
        'is used, setting up that handle is the first thing
        'the jitter will do when executing a function
        'therefore, resulting in an assembly resolve loop
        'when trying to find a dependency assembly to a 
        'calling assembly
        AddHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf LoadEmbeddedAssembly

    End Sub

    ''' <summary>
    ''' Purpose: Check to see if we can resolve the assembly from 
    '''          our embedded assembly, if so use it!
    ''' 
    ''' Note 1. : You shouldn't handle any of your embedded assemblies to be 
    '''           required by another embedded assembly. If you do Net will
    '''           not be able to resolve the assembly and all will end in
    '''           tears. 2. You, also, should ensure that your embedded assembly
    '''           resource  name is the same as declared in your project 
    '''           (a variation of Match.
    ''' </summary>
    ''' <param name="p_objSender"></param>
    ''' <param name="p_arArgs"></param>
    ''' <returns>Assembly</returns>
    ''' <remarks></remarks>
    Private Shared Function LoadEmbeddedAssembly(ByVal p_objSender As Object,
                                                 ByVal p_arArgs As System.ResolveEventArgs) As Assembly
        'The requesting assembly. It could be our 
        'starting point but it could also be an embedded assembly
        'that requires another embedded assembly to perform its 
        'declared functionality
        Dim asmExecutingAssembly As Assembly
        Dim strDLLToLoad As String = String.Empty

        ' Only resources inside the assembly that holds this code are searched, whichever assembly
        ' made the request. Every failure returns Nothing, which tells the runtime this handler
        ' could not supply the assembly, so its own load failure is reported.
        Try
            'Get the Assembly that is executing
            asmExecutingAssembly = Assembly.GetExecutingAssembly()

            'Now assume that the assembly is an embedded assembly 
            strDLLToLoad = DLLName_Get(p_arArgs.Name)

            'Make Our AssemblyResolve event a failure in case our
            'embedded assembly fails to load
            Return EmbeddedAssembly_LoadManually(strDLLToLoad, asmExecutingAssembly)

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Manually reads the specified assembly resource
    ''' and loads it manually
    ''' </summary>
    ''' <param name="p_strEmbeddedAssemblyName"></param>
    ''' <param name="p_asmExecutingAssembly"></param>
    ''' <returns>Assembly</returns>
    ''' <remarks></remarks>
    Private Shared Function EmbeddedAssembly_LoadManually(ByVal p_strEmbeddedAssemblyName As String,
                                                    ByVal p_asmExecutingAssembly As Assembly) As Assembly
        Dim strmImage As IO.Stream = Nothing
        Dim intFileSize As Integer = 0
        Dim arBytes() As Byte

        'Insure there is DLL to load
        If String.IsNullOrEmpty(p_strEmbeddedAssemblyName) OrElse p_asmExecutingAssembly Is Nothing Then Return Nothing

        Try
            'Pull embedded resource from self (exe/dll)
            Dim strResourceName As String = EmbeddedResourceName_Get(p_strEmbeddedAssemblyName, p_asmExecutingAssembly)
            ' The resource is found by substring match, so "Foo.dll" finds "MyRoot.Libs.Foo.dll".
            ' If nothing matches, the name comes back empty and the failure that follows ends in
            ' the Catch.
            strmImage = p_asmExecutingAssembly.GetManifestResourceStream(strResourceName)

            'Read the file into the stream
            intFileSize = CInt(strmImage.Length)
            arBytes = New Byte(intFileSize) {}
            strmImage.Read(arBytes, 0, intFileSize)

            'Load the assembly as it exists in netwroking memory
            'rather than a disk file
            Return Assembly.Load(arBytes)

        Catch ex As Exception
            ' Both a missing stream and bytes that are not a valid assembly end here, and Nothing
            ' is handed to the resolver.
            Return Nothing

        Finally
            If strmImage IsNot Nothing Then strmImage.Close()
        End Try

    End Function

    ''' <summary>
    ''' A bare ".dll" or ".exe" is rejected because it would match every resource with that
    ''' extension. Option Compare Text makes that test case-insensitive, so ".DLL" is rejected too.
    ''' </summary>
    Private Shared Function EmbeddedResourceName_Get(ByVal p_strAssemblyName As String,
                                                     ByVal p_asmExecutingAssembly As Assembly) As String
        Dim strResource As String = String.Empty

        'check the string
        If String.IsNullOrEmpty(p_strAssemblyName) OrElse
            p_strAssemblyName = ".dll" OrElse
            p_strAssemblyName = ".exe" Then Return String.Empty

        'Check the object
        If p_asmExecutingAssembly Is Nothing Then Return String.Empty

        'Get the list of assemblies in here... if it matches return it
        For Each strResource In p_asmExecutingAssembly.GetManifestResourceNames
            ' String.Contains is ordinal and case-sensitive; Option Compare Text does not affect
            ' it. Resources are checked in manifest order and the first hit wins.
            If strResource.Contains(p_strAssemblyName) Then
                Return strResource
            End If
        Next strResource

        'If nothing... return empty
        Return String.Empty
    End Function

    ''' <summary>
    ''' Takes the simple name out of the assembly's display name
    ''' (without version, culture or key) and appends .dll to it
    ''' </summary>
    ''' <param name="p_strWholeDLLName"></param>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Private Shared Function DLLName_Get(ByVal p_strWholeDLLName As String) As String
        Dim strDLLName As String = String.Empty
        Try
            If Not String.IsNullOrEmpty(p_strWholeDLLName) Then
                strDLLName = New AssemblyName(p_strWholeDLLName).Name
                strDLLName = strDLLName & ".dll"
            End If
            Return strDLLName
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Remove all characters up and including the first . to return the
    ''' full resource name and remove the path of the filename
    ''' </summary>
    ''' <param name="p_strFullResourceName"></param>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Private Shared Function FixResourceName(ByVal p_strFullResourceName As String) As String
        ' "MyRoot.Libs.Foo.dll" gives "Libs.Foo.dll". Replace removes every "MyRoot." in the
        ' string, not just the first. Nothing here catches, so input with no dot, or Nothing,
        ' throws.
        Dim strResourceName As String = String.Empty
        Dim strRootNamespace As String = String.Empty

        strRootNamespace = p_strFullResourceName.Substring(0, p_strFullResourceName.IndexOf("."))
        strResourceName = p_strFullResourceName.Replace(strRootNamespace & ".", "")

        Return strResourceName

    End Function

    ''' <summary>
    ''' Load the specified embedded executable resource to disk.  This will write
    ''' out the file into the current folder under a unique name.
    ''' </summary>
    ''' <param name="p_strEmbeddedExecutableName"></param>
    ''' <returns>String</returns>
    ''' <remarks></remarks>
    Public Shared Function LoadExecutable(ByVal p_strEmbeddedExecutableName As String) As String
        ' Returns the full path on success, Nothing when no matching resource stream exists, and
        ' String.Empty on any exception. Callers should test the result with String.IsNullOrEmpty.
        Dim f As IO.FileStream = Nothing
        Dim strmImage As IO.Stream = Nothing
        Dim arBytes() As Byte
        Dim intFileSize As Integer
        Dim strTempPath As String = String.Empty
        Dim strFullPathAndFile As String = String.Empty

        Try
            'Pull embedded resource from self (exe/dll)
            Dim strResourceName As String = EmbeddedResourceName_Get(p_strEmbeddedExecutableName, Assembly.GetExecutingAssembly)
            strmImage = Assembly.GetExecutingAssembly.GetManifestResourceStream(strResourceName)

            'Read the file into the stream
            If Not strmImage Is Nothing Then
                intFileSize = CInt(strmImage.Length)
                arBytes = New Byte(intFileSize) {}
                strmImage.Read(arBytes, 0, intFileSize)

                'Create a Guid to prevent duplication
                Dim strPath As String = System.Guid.NewGuid.ToString
                ' The path is relative, so the file is created in the process's current directory,
                ' as in "<new guid>_Tool.exe". A new Guid on every call means files never
                ' overwrite each other, and each call leaves one more file behind.
                strFullPathAndFile = strPath & "_" & p_strEmbeddedExecutableName

                'Write the file to disk
                f = New IO.FileStream(strFullPathAndFile, IO.FileMode.Create, IO.FileAccess.Write)
                f.Write(arBytes, 0, intFileSize)
                strTempPath = strFullPathAndFile
            Else
                strTempPath = Nothing
            End If

        Catch ex As Exception
            strTempPath = String.Empty
        Finally
            Try
                ' Close runs even when Write throws. Its own failure is ignored so that the return
                ' value set above is kept.
                If strmImage IsNot Nothing Then strmImage.Close()
                If f IsNot Nothing Then f.Close()
            Catch exi As Exception

            End Try
        End Try

        Return strTempPath

    End Function

End Class
