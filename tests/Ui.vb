Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test's steps on a UI thread of their own and drives the program as a user would.
''' </summary>
Friend Module Ui
    Public Titles As New List(Of String)
    Private myAnswers As New Queue(Of String)
    Private myFolders As New List(Of String)
    Private WithEvents myTimer As New System.Windows.Forms.Timer With {.Interval = 50}

    Sub Run(ByVal steps As Action)
        Dim myFailure As Exception = Nothing
        Dim myThread As New Thread(Sub()
                                       Try
                                           steps()
                                       Catch ex As Exception
                                           myFailure = ex
                                       Finally
                                           For Each myForm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                               myForm.Dispose()
                                           Next
                                       End Try
                                   End Sub)
        Titles.Clear() : myAnswers.Clear()
        myThread.SetApartmentState(ApartmentState.STA)
        myThread.Start()
        myThread.Join()
        myTimer.Stop()
        For Each myDir As String In myFolders
            Directory.Delete(myDir, True)
        Next
        myFolders.Clear()
        If myFailure IsNot Nothing Then ExceptionDispatchInfo.Capture(myFailure).Throw()
    End Sub

    ''' <summary>
    ''' Shows Form1 as the start does, with the program's shared state as at a start, and answers
    ''' its dialogs (see Answer), first the licence dialog.
    ''' </summary>
    Function StartForm1(ByVal ParamArray answers() As String) As Form1
        Form1.FileSerialNo = "AESN35657.dat" : Form1.DemoCtr = 0 : Form1.myFilter = ""
        Answer(answers)
        My.Forms.Form1.Show()
        Pump()
        Return My.Forms.Form1
    End Function

    ''' <summary>
    ''' Answers the dialogs that open, in turn: "Name=Text" types Text into the dialog's control
    ''' Name (with no name, its text box), any other step clicks the dialog's button with that text.
    ''' Each answered dialog's title is kept in Titles.
    ''' </summary>
    Sub Answer(ByVal ParamArray steps() As String)
        For Each myStep As String In steps
            myAnswers.Enqueue(myStep)
        Next
        myTimer.Start()
    End Sub

    Private Sub myTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles myTimer.Tick
        Dim myDialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
        If myDialog Is Nothing OrElse myAnswers.Count = 0 Then Exit Sub
        Titles.Add(myDialog.Text)
        Dim myStep As String = myAnswers.Dequeue()
        Do While myStep.Contains("=")
            Dim myParts() As String = myStep.Split("="c)
            AllControls(myDialog).First(Function(c) c.Name = myParts(0) OrElse (myParts(0) = "" AndAlso TypeOf c Is TextBox)).Text = myParts(1)
            myStep = myAnswers.Dequeue()
        Loop
        Dim myButton As Button = AllControls(myDialog).OfType(Of Button).First(Function(b) b.Text = myStep)
        myTimer.Stop()
        myDialog.BeginInvoke(Sub()
                                 myTimer.Start()
                                 myButton.PerformClick()
                             End Sub)
    End Sub

    Private Function AllControls(ByVal myParent As Control) As IEnumerable(Of Control)
        Return myParent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>
    ''' Lets the UI work until the dialogs are answered, ten seconds at the most.
    ''' </summary>
    Sub Pump()
        Dim myEnd As Date = Date.Now.AddSeconds(10)
        Dim myRounds As Integer = 0
        Do
            Application.DoEvents()
            Thread.Sleep(20)
            myRounds += 1
        Loop Until (myAnswers.Count = 0 AndAlso myRounds > 5) OrElse Date.Now > myEnd
    End Sub

    ''' <summary>
    ''' Raises a control's event through its protected On... method, as a mouse or drop does.
    ''' </summary>
    Sub Raise(ByVal myControl As Control, ByVal myOnEvent As String, ByVal e As EventArgs)
        myControl.GetType().GetMethod(myOnEvent, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(myControl, {e})
    End Sub

    ''' <summary>
    ''' A new empty folder in the temp folder, deleted after the test.
    ''' </summary>
    Function NewFolder() As String
        Dim myDir As String = Path.Combine(Path.GetTempPath(), "ValvoRia-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(myDir)
        myFolders.Add(myDir)
        Return myDir
    End Function

    ''' <summary>
    ''' Expands the folder tree from the root "/." down to the folder and clicks it.
    ''' </summary>
    Sub ShowFolder(ByVal myForm As Form1, ByVal myDir As String)
        Dim myNode As TreeNode = myForm.ExpTree1.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "/.")
        For Each myName As String In myDir.Split("/"c).Skip(1)
            myNode.Expand()
            myNode = myNode.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = myName)
        Next
        Raise(myForm.ExpTree1, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(myNode, MouseButtons.Left, 1, 0, 0))
    End Sub

    Function ListedNames(ByVal myForm As Form1) As String()
        Return myForm.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    ''' <summary>
    ''' Selects every listed file, enters the password and presses "Do!".
    ''' </summary>
    Sub RunOnAll(ByVal myForm As Form1, ByVal myPassword As String)
        SelectAll(myForm)
        myForm.TextBoxPw.Text = myPassword
        myForm.ButtonProcess.PerformClick()
    End Sub

    Sub SelectAll(ByVal myForm As Form1)
        For Each myLV As ListViewItem In myForm.ListView1.Items
            myLV.Selected = True
        Next
    End Sub
End Module
