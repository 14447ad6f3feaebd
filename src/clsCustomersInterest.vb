Public Class clsCustomersInterest

    ' The interest kinds of a customer, as stored in cmnCustomersInterest.Type.
    Public Enum State
        NoInterest = 0
        InterestOnDB = 1
        InterestOnCr = 2
        DBCrInterest = 3
    End Enum

End Class
