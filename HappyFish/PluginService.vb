Imports System.IO
Imports System.Reflection

''' <summary>
''' Finds the plug-ins in a folder: the public classes of its DLLs that implement a named
''' interface, and makes instances of them.
''' </summary>
Public Class PluginService

    ''' <summary>
    ''' One plug-in class: the DLL that holds it and the full name of the class.
    ''' </summary>
    Public Structure AvailablePlugin
        Public AssemblyPath As String
        Public ClassName As String
    End Structure

    ''' <summary>
    ''' Returns every class in the DLLs of the folder that implements the interface whose full name
    ''' is given. A missing or empty folder gives an empty array; a file that is not a .NET
    ''' assembly, or whose types cannot be loaded, is skipped.
    ''' </summary>
    Public Shared Function FindPlugins(ByVal Folder As String, ByVal InterfaceName As String) As AvailablePlugin()
        Dim plugins As New List(Of AvailablePlugin)
        If Not Directory.Exists(Folder) Then Return plugins.ToArray()

        For Each dllFile As String In Directory.GetFiles(Folder, "*.dll")
            Try
                Dim asm As [Assembly] = [Assembly].LoadFrom(dllFile)
                For Each t As Type In asm.GetTypes()
                    If t.IsPublic AndAlso t.IsClass AndAlso Not t.IsAbstract AndAlso t.GetInterface(InterfaceName) IsNot Nothing Then
                        Dim plugin As New AvailablePlugin
                        plugin.AssemblyPath = dllFile
                        plugin.ClassName = t.FullName
                        plugins.Add(plugin)
                    End If
                Next
            Catch ex As Exception
                Console.WriteLine("Plugin file skipped: " & dllFile)
                Console.WriteLine(ex.Message)
            End Try
        Next
        Return plugins.ToArray()
    End Function

    ''' <summary>
    ''' Makes a new instance of the plug-in class, through its parameterless constructor.
    ''' </summary>
    Public Shared Function CreateInstance(ByVal Plugin As AvailablePlugin) As Object
        Dim asm As [Assembly] = [Assembly].LoadFrom(Plugin.AssemblyPath)
        Return asm.CreateInstance(Plugin.ClassName)
    End Function

End Class
