Imports System.Windows.Forms

<TestFixture>
Public Class FormsTests
    <Test>
    Public Sub EveryFormOfTheClientConstructs()
        Dim Failed As New List(Of String)
        ' Each non-abstract Form type in the client's assembly is built with CreateInstance(…,
        ' True), so forms whose parameterless constructor is not public are included too.
        For Each FormType In GetType(DalneNix.frmStart).Assembly.GetTypes().Where(Function(t) GetType(Form).IsAssignableFrom(t) AndAlso Not t.IsAbstract)
            Try
                CType(Activator.CreateInstance(FormType, True), Form).Dispose()
            Catch ex As Exception
                ' GetBaseException unwraps the reflection wrapper to the constructor's own error,
                ' and failures are collected so one assertion names them all.
                Failed.Add(FormType.Name & ": " & ex.GetBaseException().Message)
            End Try
        Next
        CollectionAssert.IsEmpty(Failed)
    End Sub
End Class
