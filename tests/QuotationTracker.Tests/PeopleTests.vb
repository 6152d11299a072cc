Public Class PeopleTests
End Class
