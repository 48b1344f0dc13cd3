Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: starts Form1 as MyApplication does (Show runs Form1_Load) from the folder that
''' holds images/ and sound/, and reaches its Private members by reflection.
''' </summary>
Public Class Game
    Implements IDisposable

    Public ReadOnly Form As ShooterVBMt006.Form1
    Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance

    Public Sub New()
        IO.Directory.SetCurrentDirectory(AppDomain.CurrentDomain.BaseDirectory)
        Form = New ShooterVBMt006.Form1()
        Form.Show()
    End Sub

    Default Public Property Item(ByVal name As String) As Object
        Get
            ' WithEvents controls are properties; the other members are fields.
            Dim p As PropertyInfo = GetType(ShooterVBMt006.Form1).GetProperty(name, Flags)
            If p IsNot Nothing Then Return p.GetValue(Form)
            Return GetType(ShooterVBMt006.Form1).GetField(name, Flags).GetValue(Form)
        End Get
        Set(ByVal value As Object)
            GetType(ShooterVBMt006.Form1).GetField(name, Flags).SetValue(Form, value)
        End Set
    End Property

    Public Function [Call](ByVal name As String, ParamArray args() As Object) As Object
        Return GetType(ShooterVBMt006.Form1).GetMethod(name, Flags).Invoke(Form, args)
    End Function

    Public Sub Tick(Optional ByVal n As Integer = 1)
        For i As Integer = 1 To n
            [Call]("Timer1_Tick", Form, EventArgs.Empty)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
    End Sub
End Class
