' Forms share the program's default instances, so these tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class FormsTests

    <Fact>
    Public Sub StartOpensTheStartWindowWithItsControls()
        Dim seen As New List(Of String)
        Dim program As New Threading.Thread(
            Sub()
                Dim onIdle As EventHandler = Nothing
                onIdle = Sub()
                             RemoveHandler Application.Idle, onIdle
                             Dim start As Form = Application.OpenForms(0)
                             seen.Add(start.GetType().Name & ":" & start.Text)
                             For Each control As Control In start.Controls
                                 seen.Add(control.Text)
                                 For Each inner As Control In control.Controls
                                     seen.Add(inner.Text)
                                 Next
                             Next
                             start.Close()
                         End Sub
                AddHandler Application.Idle, onIdle
                GetType(StartForm).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
            End Sub)
        program.SetApartmentState(Threading.ApartmentState.STA)
        program.Start()
        Assert.True(program.Join(60000))
        Assert.Equal("StartForm:Bot-oto", seen(0))
        For Each text As String In {"To Notepad", "To Excel", "Help", "Submit", "Credits", "Site Address:"}
            Assert.Contains(text, seen)
        Next
    End Sub

    Private Sub AssertStartDisabledWhileOpen(ByVal other As Form)
        MyProject.Forms.StartForm.Show()
        other.Show()
        Assert.False(MyProject.Forms.StartForm.Enabled)
        other.Close()
        Assert.True(MyProject.Forms.StartForm.Enabled)
        MyProject.Forms.StartForm.Close()
    End Sub

    <Fact>
    Public Sub HelpShowsItsTextsAndDisablesTheStartWindowWhileOpen()
        Dim help As HelpForm = MyProject.Forms.HelpForm
        Assert.Contains("keyword", help.lblInstructionsText.Text)
        Assert.NotEqual("", help.lblDisclaimerText.Text)
        AssertStartDisabledWhileOpen(help)
    End Sub

    <Fact>
    Public Sub CreditsDisablesTheStartWindowWhileOpen()
        AssertStartDisabledWhileOpen(MyProject.Forms.CreditsForm)
    End Sub

End Class
