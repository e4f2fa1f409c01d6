''' <summary>
''' Drives the program's start and its step forms, each test on a fresh UI thread with an SFP module
''' file in place. Showing the login form is expected to lead, once messages are pumped, to the SFP
''' type step with its default type selected and Proceed enabled, and the login form hidden. The
''' arrow buttons are expected to move through five steps in a ring, each hiding its own form and
''' showing the next at the same screen position.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartShowsTheSFPTypeStepWhenAModuleIsInserted()
        InsertModule(SFPImage())
        OnUIThread(Sub()
                       Steps.LoginForm1.Show()
                       ' Handles messages for up to 60 seconds until the type step is shown; a
                       ' timeout fails the assert.
                       Assert.True(PumpUntil(Function() Steps.SFPDropDownOptions.Visible))
                       Assert.False(Steps.LoginForm1.Visible)
                       Assert.Equal("Arista Networks", Steps.SFPDropDownOptions.ComboBox_SelectSFPType.Text)
                       Assert.True(Steps.SFPDropDownOptions.Button_Proceed.Enabled)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ArrowsWalkTheRingOfStepsInPlace()
        InsertModule(SFPImage())
        OnUIThread(Sub()
                       Dim place As New Drawing.Point(40, 30)
                       Steps.SFPDropDownOptions.Show()
                       Steps.SFPDropDownOptions.Location = place
                       ' The first step is repeated at the end so that ring(i + 1) wraps: the
                       ' fifth right arrow, on SFPTuner, leads back to SFPDropDownOptions.
                       Dim ring() As Form = {Steps.SFPDropDownOptions, Steps.QSFPDropDown, Steps.ZipAndEmailProj, Steps.LicenseKey, Steps.SFPTuner, Steps.SFPDropDownOptions}
                       Dim rightArrows() As Button = {Steps.SFPDropDownOptions.Button_RightArrow, Steps.QSFPDropDown.Button_RightArrow, Steps.ZipAndEmailProj.Button_RightArrow, Steps.LicenseKey.Button_RightArrow, Steps.SFPTuner.Button_RightArrow}
                       For i As Integer = 0 To rightArrows.Length - 1
                           rightArrows(i).PerformClick()
                           Application.DoEvents()
                           Assert.False(ring(i).Visible)
                           Assert.True(ring(i + 1).Visible)
                           Assert.Equal(place, ring(i + 1).Location)
                       Next
                       ' The left arrows are listed walking back from the end: the first, on
                       ' SFPDropDownOptions, should show SFPTuner, ring(4), and the last, on
                       ' QSFPDropDown, should show ring(0).
                       Dim leftArrows() As Button = {Steps.SFPDropDownOptions.Button_LeftArrow, Steps.SFPTuner.Button_LeftArrow, Steps.LicenseKey.Button_LeftArrow, Steps.ZipAndEmailProj.Button_LeftArrow, Steps.QSFPDropDown.Button_LeftArrow}
                       For i As Integer = 0 To leftArrows.Length - 1
                           leftArrows(i).PerformClick()
                           Application.DoEvents()
                           Assert.False(ring(ring.Length - 1 - i).Visible)
                           Assert.True(ring(ring.Length - 2 - i).Visible)
                           Assert.Equal(place, ring(ring.Length - 2 - i).Location)
                       Next
                   End Sub)
    End Sub

End Class
