Imports System.Collections
Imports System.ComponentModel
Imports System.Configuration.Install
Imports System.Reflection

''' <summary>
''' Example of the setup host's part (Mono's installutil never sets Installer.Context):
'''   mono InstallerHost.exe install|uninstall INSTALLER.dll [KEY=value ...]
''' It creates each installer class of the assembly, sets its Context from the KEY=value
''' arguments and calls Install or Uninstall with a state dictionary. Mono's Installer.Install and
''' Uninstall raise no events, so the host raises Before/After Install or Uninstall around them as
''' the .NET Framework's base class does.
''' </summary>
Module InstallerHost

    Function Main(ByVal Args() As String) As Integer
        If Args.Length < 2 OrElse (Args(0) <> "install" And Args(0) <> "uninstall") Then
            Console.Error.WriteLine("usage: InstallerHost install|uninstall INSTALLER.dll [KEY=value ...]")
            Return 2
        End If
        Dim Found As Boolean = False
        For Each Type As Type In Assembly.LoadFrom(Args(1)).GetTypes
            Dim Run As RunInstallerAttribute = CType(Attribute.GetCustomAttribute(Type, GetType(RunInstallerAttribute)), RunInstallerAttribute)
            If Run Is Nothing OrElse Not Run.RunInstaller OrElse Not GetType(Installer).IsAssignableFrom(Type) Then Continue For
            Found = True
            Dim Setup As Installer = CType(Activator.CreateInstance(Type), Installer)
            ' Filled here rather than parsed by InstallContext: Mono's parser lower-cases the values.
            Setup.Context = New InstallContext(Nothing, New String() {})
            For Each Parameter As String In Args.Skip(2)
                Dim Split As Integer = Parameter.IndexOf("="c)
                Setup.Context.Parameters(Parameter.Substring(0, Math.Max(Split, 0))) = Parameter.Substring(Split + 1)
            Next
            Dim State As New Hashtable
            Dim Raise = Sub(Name As String) Type.GetMethod(Name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Setup, New Object() {State})
            Try
                If Args(0) = "install" Then
                    Raise("OnBeforeInstall")
                    Setup.Install(State)
                    Raise("OnAfterInstall")
                Else
                    Raise("OnBeforeUninstall")
                    Setup.Uninstall(State)
                    Raise("OnAfterUninstall")
                End If
                Console.WriteLine(Type.FullName & ": " & Args(0) & " done")
            Catch ex As Exception
                If TypeOf ex Is TargetInvocationException Then ex = ex.InnerException
                Console.Error.WriteLine(Type.FullName & ": " & Args(0) & " failed: " & ex.Message)
                Return 1
            End Try
        Next
        If Not Found Then Console.Error.WriteLine("No installer class in " & Args(1))
        Return If(Found, 0, 1)
    End Function

End Module
