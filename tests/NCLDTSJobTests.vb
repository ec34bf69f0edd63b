Imports Xunit

Public Class NCLDTSJobTests

    <Fact>
    Public Sub JobTrimsAndEndsFolderWithOneBackslash()
        ' Both arguments carry spaces on each side, so these asserts check trimming as well as the
        ' added trailing backslash.
        Dim oDTSJob As New NCLDTSJob(" C:\Jobs ", " Load.dts ")
        Assert.Equal("C:\Jobs\", oDTSJob.DTSFilePath)
        Assert.Equal("Load.dts", oDTSJob.DTSFileName)
        Assert.Equal("C:\Jobs\Load.dts", oDTSJob.DTSFileNameWPath)
        ' A folder that already ends in a backslash must not gain a second one.
        Assert.Equal("C:\Jobs\Load.dts", New NCLDTSJob("C:\Jobs\", "Load.dts").DTSFileNameWPath)
        ' An empty folder still yields a single backslash.
        Assert.Equal("\", New NCLDTSJob("", "Load.dts").DTSFilePath)
    End Sub

    <Fact>
    Public Sub JobsSkipsRepeatedPath()
        Dim oDTSJobs As New NCLDTSJobs
        oDTSJobs.Add("C:\Jobs", "Load.dts")
        ' These adds differ from the first only by spaces or a trailing backslash, so all three
        ' name C:\Jobs\Load.dts and the count stays 1.
        oDTSJobs.Add(" C:\Jobs\ ", "Load.dts")
        oDTSJobs.Add(New NCLDTSJob("C:\Jobs\", "Load.dts"))
        Assert.Equal(1, oDTSJobs.Count)
        ' A separately built job with the same path counts as contained.
        Assert.True(oDTSJobs.Contains(New NCLDTSJob("C:\Jobs", "Load.dts")))
        Assert.False(oDTSJobs.Contains(New NCLDTSJob("D:\Pkg", "Load.dts")))
    End Sub

    <Fact>
    Public Sub JobsReadBackInOrderAdded()
        Dim oDTSJobs As New NCLDTSJobs
        oDTSJobs.Add(New NCLDTSJob("D:\Pkg", "Copy.dts"))
        oDTSJobs.Add("C:\Jobs", "Load.dts")
        Assert.Equal(2, oDTSJobs.Count)
        ' Index 1 returns the second job added, so the indexer is zero-based.
        Assert.Equal("C:\Jobs\Load.dts", oDTSJobs(1).DTSFileNameWPath)
        Dim sPaths As String = ""
        ' Enumeration must follow insertion order, so D:\Pkg comes first even though C:\Jobs would
        ' sort earlier.
        For Each oDTSJob As NCLDTSJob In oDTSJobs
            sPaths &= oDTSJob.DTSFileNameWPath & ";"
        Next
        Assert.Equal("D:\Pkg\Copy.dts;C:\Jobs\Load.dts;", sPaths)
    End Sub

End Class
