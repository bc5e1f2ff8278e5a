<TestFixture>
Public Class ManagementTests
End Class
