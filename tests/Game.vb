Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper: builds and shows Form1 as the program does, from the folder that holds images/
''' and sound/, and reaches its private fields, controls and handlers by name.
''' </summary>
Public Class Game
    Implements IDisposable

    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
    Public ReadOnly Form As Form1

    Public Sub New()
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Form = New Form1()
        Form.Show()
    End Sub

    Default Public Property Field(name As String) As Object
        Get
            Return GetType(Form1).GetField(name, Flags).GetValue(Form)
        End Get
        Set(value As Object)
            GetType(Form1).GetField(name, Flags).SetValue(Form, value)
        End Set
    End Property

    ''' <summary>A designer member (control, menu item or timer) by its name.</summary>
    Public Function Member(Of T)(name As String) As T
        Return CType(GetType(Form1).GetProperty(name, Flags).GetValue(Form), T)
    End Function

    Public Function Item(name As String) As ToolStripMenuItem
        Return Member(Of ToolStripMenuItem)(name & "ToolStripMenuItem")
    End Function

    Public Sub Click(name As String)
        Item(name).PerformClick()
    End Sub

    Public Function Run(name As String, ParamArray args() As Object) As Object
        Return GetType(Form1).GetMethod(name, Flags).Invoke(Form, args)
    End Function

    ''' <summary>Raises Timer1's Tick n times, as the running timer does.</summary>
    Public Sub Tick(Optional n As Integer = 1)
        Dim timer As Timer = Member(Of Timer)("Timer1")
        Dim onTick As MethodInfo = GetType(Timer).GetMethod("OnTick", Flags)
        For i As Integer = 1 To n
            onTick.Invoke(timer, {EventArgs.Empty})
        Next
    End Sub

    ''' <summary>
    ''' Starts stage 1 from the File menu, ticks past 201 and skips the ship's fly-in, so the ship
    ''' stands at the bottom of the screen under the player's control.
    ''' </summary>
    Public Sub StartStage1()
        Click("Stage1")
        Tick(2)
        Me("m_GameTime") = 300
        Tick()
    End Sub

    Public Sub KeyDown(key As Keys)
        Run("OnKeyDown", New KeyEventArgs(key))
    End Sub

    Public Sub KeyUp(key As Keys)
        Run("OnKeyUp", New KeyEventArgs(key))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
        Form.Dispose()
    End Sub

End Class
