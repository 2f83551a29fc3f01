''' <summary>
''' Declares a non-inheritable class with no members of its own.
''' </summary>
Friend NotInheritable Class HostedUserControl

End Class
