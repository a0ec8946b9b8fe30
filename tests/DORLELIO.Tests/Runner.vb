Imports System.Reflection

' A test is a Public Sub of a class in this assembly marked <Test>; Check raises on a failed expectation.
<AttributeUsage(AttributeTargets.Method)>
Public Class TestAttribute
    Inherits Attribute
End Class

''' <summary>
''' Each check throws a plain Exception that carries the label, and Main's catch counts it as a
''' failure and prints it.
''' </summary>
Public Module Check
    Public Sub IsTrue(ByVal cond As Boolean, ByVal what As String)
        If Not cond Then Throw New Exception("expected: " & what)
    End Sub

    Public Sub AreEqual(ByVal expected As Object, ByVal actual As Object, ByVal what As String)
        ' Object.Equals also compares the boxed types, so an Integer 3 never equals a Long 3; the
        ' tests convert with CInt or write 1L so the types match.
        If Not Object.Equals(expected, actual) Then
            Throw New Exception(String.Format("{0}: expected <{1}>, got <{2}>", what, expected, actual))
        End If
    End Sub
End Module

Public Module Runner
    <STAThread>
    Public Function Main(ByVal args() As String) As Integer
        Dim passed As Integer = 0, failed As Integer = 0
        ' A failed check inside a dialog's event handler ends that test instead of waiting in an error box.
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
        ' Types are sorted by full name so the run order is the same every time, which matters
        ' because the tests share the program's globals and database.
        For Each t As Type In GetType(Runner).Assembly.GetTypes().OrderBy(Function(x) x.FullName)
            For Each m As MethodInfo In t.GetMethods(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.Static)
                If m.GetCustomAttributes(GetType(TestAttribute), False).Length = 0 Then Continue For
                ' The filter is a substring of "Class.Method": an argument of "TabTests.Plan" runs
                ' only the plan update tests of TabTests.
                If args.Length > 0 AndAlso Not (t.Name & "." & m.Name).Contains(args(0)) Then Continue For
                Try
                    ' A static test is called with no instance; an instance test gets a new object
                    ' from the parameterless constructor each time.
                    m.Invoke(If(m.IsStatic, Nothing, Activator.CreateInstance(t)), Nothing)
                    passed += 1
                    Console.WriteLine("PASS " & t.Name & "." & m.Name)
                Catch ex As Exception
                    failed += 1
                    ' Invoke wraps the test's own exception in a TargetInvocationException, so the
                    ' inner one is printed to show the Check message.
                    Dim inner As Exception = If(TypeOf ex Is TargetInvocationException AndAlso ex.InnerException IsNot Nothing, ex.InnerException, ex)
                    Console.WriteLine("FAIL " & t.Name & "." & m.Name & ": " & inner.ToString())
                End Try
            Next
        Next
        Console.WriteLine(String.Format("{0} passed, {1} failed", passed, failed))
        ' A run in which no test ran, such as one whose filter matched nothing, also returns 1.
        Return If(failed = 0 AndAlso passed > 0, 0, 1)
    End Function
End Module
