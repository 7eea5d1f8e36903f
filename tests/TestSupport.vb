Imports System.Reflection

' Forms, My.Settings and v2t's table are shared, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' One logger record as the tests write it; the defaults are a calm, calibrated car.
''' </summary>
Friend Class Rec
    Public AccX, AccY, AccZ As Short
    Public ST As UShort = 2048 * 16
    Public TH As UShort = 2048 * 16
    Public BattV As UShort = 2790       ' about 7.5 V
    Public RecV As UShort = 2232        ' about 6.0 V
    Public Current As UShort = 1000     ' 18 A
    Public RPM As UShort = 1500         ' 20000 rpm at 2 pulses a revolution
    Public Temp1 As UShort = 5115       ' about 25 degC
    Public Temp2 As UShort = 5115
    Public Lap, Sector As UShort
    Public Beacon As UShort() = {0, 0, 0, 0, 0, 0}
End Class

Friend Module TestSupport

    ''' <summary>
    ''' pCount records of one lap and sector, each changed by pSet where given.
    ''' </summary>
    Function Run(pLap As Integer, pSector As Integer, pCount As Integer, Optional pSet As Action(Of Rec) = Nothing) As IEnumerable(Of Rec)
        Return Enumerable.Range(0, pCount).Select(
            Function(i)
                Dim r As New Rec With {.Lap = CUShort(pLap), .Sector = CUShort(pSector)}
                If pSet IsNot Nothing Then pSet(r)
                Return r
            End Function).ToList()
    End Function

    ''' <summary>
    ''' Writes a logger file in the layout CLogData.ImportFromRawData reads.
    ''' </summary>
    Function WriteDat(pVersion As Integer, pRecords As IEnumerable(Of Rec), Optional pName As String = "run.dat") As String
        Dim dir = Path.Combine(Path.GetTempPath(), "smartlogger-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim fileName = Path.Combine(dir, pName)
        Using bw As New BinaryWriter(File.Create(fileName))
            For Each v As UShort In {2026, 5, 1, 10, 20, 30}
                bw.Write(v)
            Next
            bw.Write(4321)                      ' LoggerID
            bw.Write(CUShort(7))                ' LoggerFirmVer
            bw.Write(CUShort(pVersion))
            For Each v As Short In {0, 4096, 4096, 0, 4096, 4096, 0, 4096, 4096}
                bw.Write(v)
            Next
            For Each v As Double In {0, 1, 0, 1, 0, 1, 0, 1}
                bw.Write(v)
            Next
            ' direction, pulses, ST neutral/left/right, TH neutral/hi/break, range
            For Each v As Integer In {1, 2, 2048, 1024, 3072, 2048, 3072, 1024, 2}
                bw.Write(v)
            Next
            bw.Write(New Byte(512 - 138 - 1) {})
            For Each r In pRecords
                bw.Write(r.AccX) : bw.Write(r.AccY) : bw.Write(r.AccZ)
                If pVersion = 2 OrElse pVersion = 3 Then
                    bw.Write(New Byte(5) {})    ' angular velocities
                    bw.Write(CUShort(30))       ' gyro temperature
                    For Each v In {r.ST, r.TH, r.BattV, r.RecV, r.Current, r.RPM, r.Temp1, r.Temp2, 0US, r.Lap, r.Sector}
                        bw.Write(v)
                    Next
                    If pVersion = 3 Then
                        For Each v In r.Beacon
                            bw.Write(v)
                        Next
                    End If
                    bw.Write(0US)
                Else
                    For Each v In {r.ST, r.TH, r.BattV, r.RPM, r.Temp1, r.Lap, r.Sector}
                        bw.Write(v)
                    Next
                End If
            Next
        End Using
        Return fileName
    End Function

    ''' <summary>
    ''' A version-2 file of 4100 records: an out lap of 1.00 s; lap 1 of 6.00 + 6.00 s, lap 2 of
    ''' 5.00 s at full throttle + 6.50 s, lap 3 of 5.50 + 8.00 s; and 3.00 s of a lap under way.
    ''' </summary>
    Function ThreeLapFile(Optional pName As String = "run.dat") As String
        Return WriteDat(2, Run(0, 1, 100).Concat(Run(1, 1, 600)).Concat(Run(1, 2, 600)) _
                    .Concat(Run(2, 1, 500, Sub(r) r.TH = 3072 * 16)).Concat(Run(2, 2, 650)) _
                    .Concat(Run(3, 1, 550)).Concat(Run(3, 2, 800)) _
                    .Concat(Run(4, 1, 300)), pName)
    End Function

    ''' <summary>
    ''' The program's main form as My.Application makes it: the default instance, shown, with its
    ''' Load and Shown handlers run.
    ''' </summary>
    Function ShowMainForm() As FormMain
        Global.SmartLogger.My.MyProject.Forms.FormMain = Nothing
        Dim form = Global.SmartLogger.My.MyProject.Forms.FormMain
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' Runs a private member of the form, as its event handler would.
    ''' </summary>
    Function Invoke(pTarget As Object, pName As String, ParamArray pArgs() As Object) As Object
        Dim m = pTarget.GetType().GetMethod(pName, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Return m.Invoke(pTarget, pArgs)
    End Function

    ''' <summary>
    ''' Runs pAction, which opens the program's modal dialogs, and answers each dialog that opens,
    ''' in turn, with the next of pAnswers, as a user would.
    ''' </summary>
    Sub AnswerDialogs(pAction As Action, ParamArray pAnswers() As Action(Of Form))
        Dim answers As New Queue(Of Action(Of Form))(pAnswers)
        Dim answering As New HashSet(Of Form)
        Dim failure As Exception = Nothing
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    Dim dialog = Application.OpenForms.Cast(Of Form).LastOrDefault(
                        Function(f) f.Modal AndAlso f.Visible AndAlso Not answering.Contains(f))
                    If dialog Is Nothing OrElse answers.Count = 0 Then Return
                    ' Answered until it closes; the same dialog may be shown again.
                    answering.Add(dialog)
                    AddHandler dialog.VisibleChanged, Sub(sender, e) If Not dialog.Visible Then answering.Remove(dialog)
                    ' Answered from the dialog's own message loop, so that a dialog it opens is answered too.
                    Dim answer = answers.Dequeue()
                    dialog.BeginInvoke(
                        Sub()
                            Try
                                answer(dialog)
                            Catch ex As Exception
                                failure = ex
                                dialog.Close()
                            End Try
                        End Sub)
                End Sub
            timer.Start()
            pAction()
        End Using
        If failure IsNot Nothing Then Throw failure
        Assert.Empty(answers)
    End Sub

    ''' <summary>
    ''' Answers a file dialog: types the full path into its file name box and presses Open.
    ''' </summary>
    Function PickFile(pFileName As String) As Action(Of Form)
        Return Sub(dialog)
                   Dim all = Descendants(dialog).ToList()
                   all.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = pFileName
                   all.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Answers a message box by closing it.
    ''' </summary>
    Friend ReadOnly CloseIt As Action(Of Form) = Sub(dialog) dialog.Close()

    Iterator Function Descendants(pControl As Control) As IEnumerable(Of Control)
        For Each child As Control In pControl.Controls
            Yield child
            For Each grandChild In Descendants(child)
                Yield grandChild
            Next
        Next
    End Function

    Function Settings() As Global.SmartLogger.My.MySettings
        Return Global.SmartLogger.My.MySettings.Default
    End Function

End Module
