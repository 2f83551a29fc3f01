''' <summary>
''' The version comparison of the update check.
''' </summary>
Friend Module VersionComparer

    ''' <summary>
    ''' True when the server's version is newer than the running one: "1.2.10.0" is newer than
    ''' "1.2.9.0". Text that is not a version throws, as a bad reply should.
    ''' </summary>
    Friend Function IsNewerVersion(ByVal serverVersion As String, ByVal currentVersion As String) As Boolean
        Return New Version(serverVersion.Trim) > New Version(currentVersion.Trim)
    End Function

End Module
