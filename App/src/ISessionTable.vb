Friend Interface ISessionTable
End Interface
