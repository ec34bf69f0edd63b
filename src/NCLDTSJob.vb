''' <summary>
''' Holds a list of jobs, each a folder path plus a file name, and drops duplicates. Both Add
''' overloads call Contains before appending, and Contains compares the joined path-and-name string
''' of NCLDTSJob. That string is normalized when each job is constructed, so the same file given
''' with different trailing spaces or backslashes counts as one entry.
''' </summary>
Public Class NCLDTSJobs
    Inherits CollectionBase

    Public Sub Add(ByVal DTSJobObj As NCLDTSJob)
        If Contains(DTSJobObj) Then Exit Sub
        List.Add(DTSJobObj)
    End Sub

    Public Sub Add(ByVal DTSFilePath As String, ByVal DTSFileName As String)
        Dim oDTSJobObj As New NCLDTSJob(DTSFilePath, DTSFileName)
        ' The job is built before the check so that the trimmed, backslash-terminated key is the
        ' one compared.
        If Contains(oDTSJobObj) Then Exit Sub
        List.Add(oDTSJobObj)
    End Sub

    Default ReadOnly Property Item(ByVal Index As Integer) As NCLDTSJob
        Get
            Return CType(List.Item(Index), NCLDTSJob)
        End Get
    End Property

    ReadOnly Property Contains(ByVal DTSJobObj As NCLDTSJob) As Boolean
        Get
            Dim oDTSJob As NCLDTSJob
            For Each oDTSJob In List
                If DTSJobObj.DTSFileNameWPath = oDTSJob.DTSFileNameWPath Then
                    Return True
                End If
            Next
            Return False
        End Get
    End Property

End Class


Public Class NCLDTSJob

    Private m_sDTSFilePath As String
    Private m_sDTSFileName As String

    Public Sub New(ByVal DTSFilePath As String, ByVal DTSFileName As String)
        ' A backslash is appended only when missing, so "C:\Jobs" and "C:\Jobs\ " both become
        ' "C:\Jobs\" and DTSFileNameWPath joins them without a doubled or absent separator.
        If Right(DTSFilePath.Trim, 1) = "\" Then
            m_sDTSFilePath = DTSFilePath.Trim
        Else
            m_sDTSFilePath = DTSFilePath.Trim & "\"
        End If
        m_sDTSFileName = DTSFileName.Trim
    End Sub

    ReadOnly Property DTSFilePath() As String
        Get
            Return m_sDTSFilePath
        End Get
    End Property

    ReadOnly Property DTSFileName() As String
        Get
            Return m_sDTSFileName
        End Get
    End Property

    ReadOnly Property DTSFileNameWPath() As String
        Get
            Return m_sDTSFilePath & m_sDTSFileName
        End Get
    End Property

End Class
