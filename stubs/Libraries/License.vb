' Licence stand-in: the outside licence library behind og_License cannot be had. This object
' always refuses: the copy is not valid, it has no days left (its expiry date is yesterday),
' no licensed users, no product ID, and it revokes nothing. It holds no key and accepts none.
Public Class LicenceStandIn

    ''' <summary>Always False: the copy is never reported as licensed.</summary>
    Public Function IsValid() As Boolean
        Return False
    End Function

    ''' <summary>The licence ended yesterday.</summary>
    Public ReadOnly Property ExpiryDate As Date
        Get
            Return Date.Today.AddDays(-1)
        End Get
    End Property

    ''' <summary>No days are left.</summary>
    Public ReadOnly Property GetExpiryDays As Integer
        Get
            Return 0
        End Get
    End Property

    ''' <summary>No users are licensed.</summary>
    Public ReadOnly Property NoOfUsers As Integer
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property ProID As String
        Get
            Return ""
        End Get
    End Property

    ''' <summary>Never revokes a user activation key.</summary>
    Public Function RevokeUserActivationKey(ByVal ps_Key As String) As Boolean
        Return False
    End Function

End Class
