' Test helper: runs test code on one UI thread (My.Forms keeps one set of default forms per
' thread, as the program has) and answers the program's modal message and input boxes.
Imports System.Reflection
Imports System.Threading

Friend Module Ui
    Private Host As Control
    Private ReadOnly Antworten As New Queue(Of String)
    Private ReadOnly Beantwortet As New Dictionary(Of Form, Date)
    Private ReadOnly Geoeffnet As New Dictionary(Of Form, Date)
    ''' <summary>The texts of the message boxes answered so far.</summary>
    Public ReadOnly Meldungen As New List(Of String)

    Public ReadOnly Property Main As TrackAlyzer.frmmain
        Get
            Return TrackAlyzer.My.MyProject.Forms.frmmain
        End Get
    End Property

    ''' <summary>The program's default form instances (My.Forms).</summary>
    Public ReadOnly Property Formen As TrackAlyzer.My.MyProject.MyForms
        Get
            Return TrackAlyzer.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Runs the action on the UI thread; queued answers go to the dialogs it opens ("Ja", "Nein", "Abbrechen" or an input text).</summary>
    Public Sub Run(action As Action, ParamArray answers As String())
        SyncLock Antworten
            If Host Is Nothing Then Start()
            Antworten.Clear()
            For Each a As String In answers
                Antworten.Enqueue(a)
            Next
        End SyncLock
        Dim fehler As Exception = Nothing
        Host.Invoke(Sub()
                        Try
                            action()
                        Catch ex As Exception
                            fehler = ex
                        End Try
                    End Sub)
        If fehler IsNot Nothing Then Throw New Exception(fehler.Message & " | Meldungen: " & String.Join(" / ", Meldungen), fehler)
    End Sub

    Private Sub Start()
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(Sub()
                                Host = New Control()
                                Dim h As IntPtr = Host.Handle
                                Dim timer As New Windows.Forms.Timer With {.Interval = 100}
                                AddHandler timer.Tick, AddressOf Answer
                                timer.Start()
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs)
        ' A dialog is answered once while it closes; file dialogs show the same form again.
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
            If Not f.Modal OrElse (Beantwortet.ContainsKey(f) AndAlso Now < Beantwortet(f).AddSeconds(0.5)) Then Continue For
            ' Mono's file dialog (its MWFFileView) makes thumbnails of its folder's pictures on a thread of its own;
            ' closing the dialog while that thread works deadlocks the UI thread. So it is answered only once it has
            ' been open 1.5 s, counted anew at each showing.
            Dim dateiDialog As Boolean = Alle(f).Exists(Function(c) c.GetType().Name = "MWFFileView")
            If dateiDialog Then
                If Not Geoeffnet.ContainsKey(f) Then Geoeffnet(f) = Now
                If Now < Geoeffnet(f).AddSeconds(1.5) Then Continue For
                Geoeffnet.Remove(f)
            End If
            Beantwortet(f) = Now
            Dim antwort As String = If(Antworten.Count > 0, Antworten.Dequeue(), "")
            Dim textFeld As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If textFeld IsNot Nothing Then Meldungen.Add(CStr(textFeld.GetValue(f)))
            Dim ziel As DialogResult = If(antwort = "Nein", DialogResult.No, If(antwort = "Ja", DialogResult.Yes, If(antwort = "Abbrechen", DialogResult.Cancel, DialogResult.OK)))
            If dateiDialog AndAlso ziel = DialogResult.OK Then
                ' Mono's file dialog answers OK only through its own button, which takes the preset file name as a
                ' user's click does; clicked after this tick, so a question it asks is answered too.
                Dim ok As Button = CType(f.AcceptButton, Button)
                f.BeginInvoke(New Action(AddressOf ok.PerformClick))
                Continue For
            End If
            For Each c As Control In Alle(f)
                If TypeOf c Is TextBox AndAlso ziel = DialogResult.OK Then c.Text = antwort
            Next
            f.DialogResult = ziel
        Next
    End Sub

    Private Function Alle(c As Control) As List(Of Control)
        Dim l As New List(Of Control)
        For Each k As Control In c.Controls
            l.Add(k)
            l.AddRange(Alle(k))
        Next
        Return l
    End Function
End Module
