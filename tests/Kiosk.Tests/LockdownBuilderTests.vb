Imports System.Security.Cryptography
Imports LockdownLauncher

''' <summary>
''' The launcher's first-run copy: files of Install\ go to the versioned folders, each folder gets
''' FirstRunMD5.txt with the MD5 of every file, and the copies are checked against it. The wait
''' form is shown, so these tests need a display (see DisplayFixture).
''' </summary>
Public Class LockdownBuilderTests
    Implements IClassFixture(Of DisplayFixture)

    Private Shared Function NewStartupFolder() As String
        Dim root As String = Path.Combine(Path.GetTempPath(), "LauncherTests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(root, "Install"))
        File.WriteAllText(Path.Combine(root, "Install", "Lockdown.exe"), "the program")
        File.WriteAllText(Path.Combine(root, "Install", "libLockdown.dll"), "the library")
        Return root
    End Function

    <Fact>
    Public Sub FirstRunCopyWritesTheMD5OfEachFile()
        Dim root As String = NewStartupFolder()
        LockdownBuilder.BuildLockdown(root)

        Dim target As String = Path.Combine(root, "Lockdown10.0.0.0")
        Assert.Equal("the program", File.ReadAllText(Path.Combine(target, "Lockdown.exe")))
        Assert.Equal("the library", File.ReadAllText(Path.Combine(root, "LockdownService10.0.0.0", "libLockdown.dll")))
        Dim expected As String = BitConverter.ToString(MD5.Create().ComputeHash(File.ReadAllBytes(Path.Combine(target, "Lockdown.exe")))).Replace("-", "").ToLowerInvariant()
        Dim md5Lines As String() = File.ReadAllLines(Path.Combine(target, "FirstRunMD5.txt"))
        Assert.Contains(md5Lines, Function(l) l.Contains("Lockdown.exe") AndAlso l.EndsWith("""" & expected & """"))
        Directory.Delete(root, True)
    End Sub

    <Fact>
    Public Sub FirstRunCopyThatCannotCopyAFileFails()
        Dim root As String = NewStartupFolder()
        ' A file standing where the target folder goes leaves nowhere to copy to.
        File.WriteAllText(Path.Combine(root, "Lockdown10.0.0.0"), "older")

        Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Sub() LockdownBuilder.BuildLockdown(root))
        Assert.StartsWith("Error Copying Files.", ex.Message)
        Directory.Delete(root, True)
    End Sub

    <Fact>
    Public Sub FirstRunCopyReplacesAFileLeftInTheTargetByAnEarlierRun()
        Dim root As String = NewStartupFolder()
        Directory.CreateDirectory(Path.Combine(root, "Lockdown10.0.0.0"))
        File.WriteAllText(Path.Combine(root, "Lockdown10.0.0.0", "Lockdown.exe"), "older")

        LockdownBuilder.BuildLockdown(root)

        Assert.Equal("the program", File.ReadAllText(Path.Combine(root, "Lockdown10.0.0.0", "Lockdown.exe")))
        Directory.Delete(root, True)
    End Sub

End Class
