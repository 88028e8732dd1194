Imports System.Reflection
Imports System.Reflection.Emit

' What the updater and version-checker tests share: the stand-in servers' folder (stubs/Servers/root, served by the
' server that tests/run starts) and a LorroTec to be ended and started.
Module OutsideServers
    Public ReadOnly Repo As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(OutsideServers).Assembly.Location), "..", "..", "..", ".."))
    Public ReadOnly ServerRoot As String = Path.Combine(Repo, "stubs", "Servers", "root")

    Function NewFolder(name As String) As String
        Dim folder = Path.Combine(Path.GetTempPath(), name & "-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ' A copy of LorroTec's bin folder, as installed: the program with the updater and the version checker beside it.
    Function CopyOfLorroTec(work As String) As String
        Dim app = Path.Combine(work, "app")
        Directory.CreateDirectory(app)
        For Each f In Directory.GetFiles(Path.Combine(Repo, "002_LorroTec", "src", "bin", "Debug"))
            File.Copy(f, Path.Combine(app, Path.GetFileName(f)))
        Next
        Return app
    End Function

    ' Writes a LorroTec.exe that, when run, loads C1.C1Zip.dll from its own folder (as LorroTec needs the assemblies
    ' beside it), writes "started" to the marker file and stays 20 seconds.
    Sub MakeLorroTec(exe As String, marker As String)
        Directory.CreateDirectory(Path.GetDirectoryName(exe))
        Dim asm = AppDomain.CurrentDomain.DefineDynamicAssembly(New AssemblyName("LorroTec"), AssemblyBuilderAccess.Save, Path.GetDirectoryName(exe))
        Dim type = asm.DefineDynamicModule("LorroTec", Path.GetFileName(exe)).DefineType("Program")
        Dim main = type.DefineMethod("Main", MethodAttributes.Public Or MethodAttributes.Static)
        Dim il = main.GetILGenerator()
        il.Emit(OpCodes.Ldstr, "C1.C1Zip")
        il.Emit(OpCodes.Call, GetType(Assembly).GetMethod("Load", {GetType(String)}))
        il.Emit(OpCodes.Pop)
        il.Emit(OpCodes.Ldstr, marker)
        il.Emit(OpCodes.Ldstr, "started")
        il.Emit(OpCodes.Call, GetType(File).GetMethod("WriteAllText", {GetType(String), GetType(String)}))
        il.Emit(OpCodes.Ldc_I4, 20000)
        il.Emit(OpCodes.Call, GetType(Threading.Thread).GetMethod("Sleep", {GetType(Integer)}))
        il.Emit(OpCodes.Ret)
        type.CreateType()
        asm.SetEntryPoint(main)
        asm.Save(Path.GetFileName(exe))
    End Sub

    ' Runs the exe through tools/LorroTec (a copy of mono made by stubs/Servers/start), so its process is named LorroTec.
    Function StartLorroTec(exe As String) As Process
        Dim running = Process.Start(New ProcessStartInfo(Path.Combine(Repo, "tools", "LorroTec"), """" & exe & """") With {.UseShellExecute = False})
        Threading.Thread.Sleep(1000)
        Assert.Equal("LorroTec", running.ProcessName)
        Return running
    End Function

    Function WaitFor(condition As Func(Of Boolean)) As Boolean
        For i = 1 To 100
            If condition() Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return condition()
    End Function
End Module
