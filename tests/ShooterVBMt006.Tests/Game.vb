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

    ' A game in the given stage, ticked once from clock t - 1, so the tick's moves and the spawn
    ' table run at clock t.
    Public Shared Function At(ByVal stage As Integer, ByVal t As Integer) As Game
        Dim g As New Game()
        g("m_Back_No") = stage
        g("m_GameTime") = t - 1
        g.Tick()
        Return g
    End Function

    ' Stage 1 from clock 201, when the ship is placed, to 291, when it is the player's.
    Public Shared Function Playing() As Game
        Dim g As Game = At(1, 201)
        g.Tick(90)
        Return g
    End Function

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

    Public Function Arr(ByVal name As String) As Array
        Return CType(Item(name), Array)
    End Function

    Public Sub Key(ByVal k As Keys, Optional ByVal up As Boolean = False)
        [Call](If(up, "Form1_KeyUp", "Form1_KeyDown"), Form, New KeyEventArgs(k))
    End Sub

    ' A menu item as a user picks it: CheckOnClick toggles it, then Click runs the handler.
    Public Sub Pick(ByVal name As String)
        CType(Item(name), ToolStripMenuItem).PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
    End Sub
End Class
