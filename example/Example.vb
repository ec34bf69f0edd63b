''' <summary>
''' Reads the command-line arguments in pairs, folder then file name, adds each pair as a job, and
''' prints every job's full path; a lone trailing argument is skipped.
''' </summary>
Module Example

    Sub Main(ByVal Args As String())
        Dim oDTSJobs As New NCLDTSJobs
        For i As Integer = 0 To Args.Length - 2 Step 2
            oDTSJobs.Add(Args(i), Args(i + 1))
        Next
        For Each oDTSJob As NCLDTSJob In oDTSJobs
            Console.WriteLine(oDTSJob.DTSFileNameWPath)
        Next
    End Sub

End Module
