Imports System.Reflection

''' <summary>
''' Answers, on the test's own thread, the modal dialogs that a handler opens: each with the next
''' answer given (a DialogResult, a path for a file dialog, or an Action on one of the program's
''' own forms), any further one with Cancel. Keeps the text of each message box.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly Answers As Queue(Of Object)
    Private ReadOnly Ticker As New Timer With {.Interval = 50}
    Private Answered As Form

    Public Sub New(ParamArray Given() As Object)
        Answers = New Queue(Of Object)(Given)
        AddHandler Ticker.Tick, AddressOf Answer
        Ticker.Start()
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        Dim Top As Form = Nothing
        For Each Open As Form In Application.OpenForms
            If Open.Modal AndAlso Open.Visible Then Top = Open
        Next
        If Top Is Nothing OrElse Top Is Answered Then Return
        Answered = Top
        Dim Given As Object = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.Cancel)
        If Top.GetType().Name = "MessageBoxForm" Then Messages.Add(Field(Top, "msgbox_text"))
        If TypeOf Given Is String Then
            Dim FileDialog As Object = Field(Top, "owner")
            Field(FileDialog, "fileNameComboBox").Text = Given
            Field(FileDialog, "openSaveButton").PerformClick()
        ElseIf TypeOf Given Is Action(Of Form) Then
            CType(Given, Action(Of Form))(Top)
        Else
            Top.DialogResult = Given
        End If
    End Sub

    Private Shared Function Field(ByVal Target As Object, ByVal Name As String) As Object
        Dim Holder As Type = Target.GetType()
        Do While Holder.GetField(Name, BindingFlags.Instance Or BindingFlags.NonPublic) Is Nothing
            Holder = Holder.BaseType
        Loop
        Return Holder.GetField(Name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Target)
    End Function

    ''' <summary>Raises a control's event as the user's action does (OnClick, OnDoubleClick, OnTick ...).</summary>
    Public Shared Sub Fire(ByVal Target As Object, Optional ByVal Raiser As String = "OnClick", Optional ByVal Args As EventArgs = Nothing)
        Dim Method As MethodInfo = Target.GetType().GetMethod(Raiser, BindingFlags.Instance Or BindingFlags.NonPublic)
        Method.Invoke(Target, New Object() {If(Args, EventArgs.Empty)})
    End Sub

    ''' <summary>The program's folder: the test runner starts from the output folder.</summary>
    Public Shared Function Folder(ByVal Name As String) As String
        Return Path.Combine(Application.StartupPath, Name)
    End Function

    ''' <summary>The main form as Load leaves it once CheckEXE has passed; the checks themselves stay untouched.</summary>
    Public Shared Function MainForm() As MYBASICCOMPILERFORM
        Dim Form As New MYBASICCOMPILERFORM
        APIPath = Application.StartupPath & "\"
        Directory.CreateDirectory(Folder("RTF"))
        Form.MYFILELIST.Path = APIPath & "RTF"
        ListPosition = -1
        MYC = New cNetCompiler
        Return Form
    End Function

    ''' <summary>Makes Folder(Name) a small program that leaves Name & ".ran" when started.</summary>
    Public Shared Sub Script(ByVal Name As String)
        File.Delete(Folder(Name & ".ran"))
        File.WriteAllText(Folder(Name), "#!/bin/sh" & vbLf & "touch '" & Folder(Name & ".ran") & "'" & vbLf)
        Process.Start("chmod", "+x """ & Folder(Name) & """").WaitForExit()
    End Sub

    ''' <summary>True once Script(Name) has run, waiting up to five seconds.</summary>
    Public Shared Function Started(ByVal Name As String) As Boolean
        For Wait As Integer = 1 To 50
            If File.Exists(Folder(Name & ".ran")) Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
    End Sub
End Class
