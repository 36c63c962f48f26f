Imports System.Reflection

''' <summary>
''' Shows Form1 as the program does, and reaches the state and steps that its dialogs hand on.
''' </summary>
Friend Module Editor

    ''' <summary>
    ''' Calling Show rather than only constructing the form raises its Load event, so everything the
    ''' form sets up there exists before a test reads it.
    ''' </summary>
    Function Shown() As CasiosCours.Form1
        Dim f As New CasiosCours.Form1()
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' GetField matches the private field name exactly; for a wrong name it returns Nothing, and
    ''' GetValue then fails with a NullReferenceException.
    ''' </summary>
    Function Member(f As CasiosCours.Form1, name As String) As Object
        Return GetType(CasiosCours.Form1).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)
    End Function

    Sub SetMember(f As CasiosCours.Form1, name As String, value As Object)
        GetType(CasiosCours.Form1).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(f, value)
    End Sub

    ''' <summary>
    ''' Takes Object so it can invoke non-public instance methods on controls as well as on the
    ''' form, such as a TextBox's protected OnKeyDown.
    ''' </summary>
    Function Run(f As Object, name As String, ParamArray args() As Object) As Object
        Return f.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, args)
    End Function

    Function Lines(f As CasiosCours.Form1) As TextBox()
        Return CType(Member(f, "txt"), TextBox())
    End Function
End Module
