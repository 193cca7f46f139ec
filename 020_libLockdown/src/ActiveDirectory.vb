Imports System.DirectoryServices
Imports System.Runtime.InteropServices

Public Class ActiveDirectory

    ''' <summary>
    ''' Chooses the objectClass term that GetObjectDistinguishedName puts in its search filter.
    ''' </summary>
    Public Enum ObjectClass
        User
        Group
        Computer
    End Enum

    Public Enum ReturnType
        DistinguishedName
        ObjectGUID
    End Enum

    ''' <summary>
    ''' Returns True only when a bind to the domain with the given credentials succeeds. A null or
    ''' empty user name or password returns False before any directory call is made.
    ''' </summary>
    Public Shared Function Authenticate(ByVal UserName As String, ByVal Password As String, ByVal Domain As String) As Boolean
        Dim _ValidPassword As Boolean = False

        Dim _DirectoryEntry As DirectoryEntry
        Dim _DirectoryObject As Object

        If String.IsNullOrEmpty(UserName) OrElse String.IsNullOrEmpty(Password) Then
            Return False
        End If

        Try
            ' Creating the DirectoryEntry does not contact the server. Reading NativeObject on the
            ' next line forces the bind, so a bad credential surfaces there as a COMException.
            _DirectoryEntry = New DirectoryEntry("LDAP://" & Domain, UserName, Password)
            _DirectoryObject = _DirectoryEntry.NativeObject
            _ValidPassword = True

        Catch ex As COMException

            ' The flag starts False and is set True only after a successful bind, so this code and
            ' any other COMException both yield False. Exceptions of other types reach the caller
            ' after the Finally block runs.
            If ex.ErrorCode = &H8007052E Then
                _ValidPassword = False
            End If

        Finally
            If _DirectoryEntry IsNot Nothing Then
                _DirectoryEntry.Close()
            End If

        End Try

        Return _ValidPassword

    End Function

    ''' <summary>
    ''' Reads givenName of the user whose cn or sAMAccountName matches. Returns an empty string when
    ''' the attribute has no value. The NullReferenceException that the lookup throws for an unknown
    ''' user passes through to the caller.
    ''' </summary>
    Public Shared Function GetFirstName(ByVal UserName As String, ByVal Domain As String) As String
        Dim _Firstname As String = String.Empty

        Dim _DirectoryEntry As DirectoryEntry = New DirectoryEntry(GetObjectDistinguishedName(ActiveDirectory.ObjectClass.User, ActiveDirectory.ReturnType.DistinguishedName, UserName, Domain))

        Try
            If _DirectoryEntry.Properties("givenName").Value IsNot Nothing Then
                _Firstname = _DirectoryEntry.Properties("givenName").Value.ToString()
            End If
        Finally
            If _DirectoryEntry IsNot Nothing Then
                _DirectoryEntry.Close()
            End If
        End Try

        Return _Firstname

    End Function

    ''' <summary>
    ''' Uses the same lookup as GetFirstName but reads the sn attribute instead.
    ''' </summary>
    Public Shared Function GetLastName(ByVal Username As String, ByVal Domain As String) As String
        Dim _Lastname As String = String.Empty

        Dim _DirectoryEntry As DirectoryEntry = New DirectoryEntry(GetObjectDistinguishedName(ActiveDirectory.ObjectClass.User, ActiveDirectory.ReturnType.DistinguishedName, Username, Domain))

        Try
            If _DirectoryEntry.Properties("sn").Value IsNot Nothing Then
                _Lastname = _DirectoryEntry.Properties("sn").Value.ToString()
            End If
        Finally
            _DirectoryEntry.Close()
        End Try

        Return _Lastname

    End Function

    ''' <summary>
    ''' Returns group names taken from the user's memberOf values. With Recursive set, it also
    ''' includes the groups those groups belong to, at every depth.
    ''' </summary>
    Public Shared Function GetGroups(ByVal Username As String, ByVal Domain As String, ByVal Recursive As Boolean) As ArrayList
        Dim _GroupMembership As ArrayList = New ArrayList()
        Dim _Groups As ArrayList = New ArrayList()

        _GroupMembership = AttributeValuesMultiString("memberOf", GetObjectDistinguishedName(ActiveDirectory.ObjectClass.User, ActiveDirectory.ReturnType.DistinguishedName, Username, Domain), _GroupMembership, Recursive)

        For Each _DistinguishedName As String In _GroupMembership
            Dim _Index As Integer = _DistinguishedName.IndexOf(",")
            ' Takes the text between the three-character attribute prefix and the first comma, so
            ' CN=Staff,OU=Groups,DC=corp,DC=local gives Staff.
            _Groups.Add(_DistinguishedName.Substring(3, _Index - 3))
        Next 'Get memberOf attributes

        Return _Groups

    End Function

    Public Shared Function AttributeValuesMultiString(ByVal AttributeName As String, ByVal ObjectDN As String, ByVal ValuesCollection As ArrayList, ByVal Recursive As Boolean) As ArrayList

        Dim _DirectoryEntry As DirectoryEntry = New DirectoryEntry(ObjectDN)

        Dim _PropertyValueCollection As PropertyValueCollection = _DirectoryEntry.Properties(AttributeName)

        Dim _PropertyEnumerator As System.Collections.IEnumerator = _PropertyValueCollection.GetEnumerator()

        Try

            While _PropertyEnumerator.MoveNext()

                If _PropertyEnumerator.Current IsNot Nothing Then
                    ' Checking Contains before adding also stops the recursion from revisiting an
                    ' object already seen, so circular group membership ends instead of looping.
                    If Not ValuesCollection.Contains(_PropertyEnumerator.Current.ToString()) Then
                        ValuesCollection.Add(_PropertyEnumerator.Current.ToString())

                        If Recursive Then AttributeValuesMultiString(AttributeName, "LDAP://" & _PropertyEnumerator.Current.ToString(), ValuesCollection, True)
                    End If
                End If

            End While

        Finally

            If _DirectoryEntry IsNot Nothing Then
                _DirectoryEntry.Close()
            End If

        End Try

        Return ValuesCollection

    End Function

    ''' <summary>
    ''' Searches the subtree below the domain root for the first object of the given class whose cn
    ''' matches the escaped name (or whose sAMAccountName matches, for users). Returns that object's
    ''' path or GUID.
    ''' </summary>
    Public Shared Function GetObjectDistinguishedName(ByVal ObjectClass As ObjectClass, ByVal ReturnValue As ReturnType, ByVal ObjectName As String, ByVal LdapDomain As String) As String

        Dim _ReturnValue As String = String.Empty

        Dim _bindPath As String = "LDAP://" & LdapDomain

        Dim _bindRoot As DirectoryEntry = New DirectoryEntry(_bindPath)

        Dim _Searcher As DirectorySearcher = New DirectorySearcher(_bindRoot)

        ' Escaping stops characters such as * or ( in the name from changing the filter, so a*b is
        ' searched as the literal a\2ab.
        Dim _FilterValue As String = EscapeLdapFilterValue(ObjectName)

        Try

            Select Case ObjectClass

                Case ObjectClass.User
                    'sam account name above does not work, must check both or you get watchlist issues
                    _Searcher.Filter = "(&(objectClass=user)(|(cn=" & _FilterValue & ")(sAMAccountName=" & _FilterValue & ")))"

                Case ObjectClass.Group
                    _Searcher.Filter = "(&(objectClass=group)(|(cn=" & _FilterValue & ")(dn=" & _FilterValue & ")))"

                Case ObjectClass.Computer
                    _Searcher.Filter = "(&(objectClass=computer)(|(cn=" & _FilterValue & ")(dn=" & _FilterValue & ")))"
            End Select

            'Return a null reference exception if the object isn't found

            Dim _Result As SearchResult = _Searcher.FindOne()

            ' Callers get a NullReferenceException with this message for a missing object, not an
            ' empty result.
            If _Result Is Nothing Then
                Throw New NullReferenceException("Unable to locate the distinguishedName for the object " & ObjectName & " in the " & LdapDomain & " domain")
            End If


            Using _DirectoryEntry As System.DirectoryServices.DirectoryEntry = _Result.GetDirectoryEntry()

            If ReturnValue.Equals(ReturnType.DistinguishedName) Then
                ' The prefix makes the result usable directly as a DirectoryEntry path, which
                ' GetFirstName, GetLastName and GetGroups rely on.
                _ReturnValue = "LDAP://" & _DirectoryEntry.Properties("distinguishedName").Value
            End If

            If ReturnValue.Equals(ReturnType.ObjectGUID) Then
                _ReturnValue = _DirectoryEntry.Guid.ToString()
            End If
            End Using

        Finally
            If _bindRoot IsNot Nothing Then
                _bindRoot.Close()
                _bindRoot.Dispose()
            End If

            If _Searcher IsNot Nothing Then
                _Searcher.Dispose()
            End If
        End Try


        Return _ReturnValue

    End Function

    ''' <summary>
    ''' Replaces each backslash, asterisk, parenthesis and NUL character with a backslash followed
    ''' by its two-digit hex code. All other characters pass through unchanged, and Nothing becomes
    ''' an empty string.
    ''' </summary>
    Private Shared Function EscapeLdapFilterValue(ByVal Value As String) As String
        If Value Is Nothing Then
            Return String.Empty
        End If

        Dim _Builder As New System.Text.StringBuilder()

        For Each _Char As Char In Value
            Select Case _Char
                Case "\"c
                    _Builder.Append("\5c")
                Case "*"c
                    _Builder.Append("\2a")
                Case "("c
                    _Builder.Append("\28")
                Case ")"c
                    _Builder.Append("\29")
                Case ChrW(0)
                    _Builder.Append("\00")
                Case Else
                    _Builder.Append(_Char)
            End Select
        Next

        Return _Builder.ToString()
    End Function

End Class
