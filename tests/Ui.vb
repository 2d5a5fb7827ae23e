Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

<CollectionDefinition("UI")>
Public Class UiCollection
    Implements ICollectionFixture(Of Ui.Forms)
End Class

''' <summary>
''' Test helper. The program's forms are default instances that live on one thread, so every step
''' runs on one shared thread. A message box that a step raises is answered at once and its text
''' kept in Messages; a file dialog gets FileAnswer. The device stand-in serves on a free port below
''' 32768 for the tests that need a module.
''' </summary>
Public Module Ui
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly steps As New BlockingCollection(Of Action)
    Private uiThread As Thread
    Private standIn As SLX300Device.ModbusDevice
    Private standInPort As Integer

    Public Sub Run(ByVal stepAction As Action)
        If uiThread Is Nothing Then
            uiThread = New Thread(Sub()
                                      For Each queued As Action In steps.GetConsumingEnumerable()
                                          queued()
                                      Next
                                  End Sub) With {.IsBackground = True}
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.Start()
        End If
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        steps.Add(Sub()
                      Messages.Clear()
                      Using answer As New Windows.Forms.Timer With {.Interval = 50}
                          AddHandler answer.Tick, AddressOf AnswerMessageBoxes
                          answer.Start()
                          Try
                              stepAction()
                          Catch ex As Exception
                              failure = ex
                          End Try
                      End Using
                      done.Set()
                  End Sub)
        done.Wait()
        If failure IsNot Nothing Then Throw New TargetInvocationException(failure)
    End Sub

    ''' <summary>The file name a file dialog is answered with; Nothing cancels it.</summary>
    Public FileAnswer As String

    Private Sub AnswerMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each box As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If box.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                box.Close()
            ElseIf box.GetType().Name = "DialogForm" Then
                Dim parts As List(Of Control) = Descendants(box)
                If FileAnswer IsNot Nothing Then
                    parts.OfType(Of ComboBox).First(Function(name) name.GetType() Is GetType(ComboBox) AndAlso name.DropDownStyle = ComboBoxStyle.DropDown).Text = FileAnswer
                End If
                parts.OfType(Of Button).First(Function(button) If(FileAnswer Is Nothing, {"Cancel"}, {"Save", "Open"}).Contains(button.Text)).PerformClick()
            End If
        Next
    End Sub

    Private Function Descendants(ByVal parent As Control) As List(Of Control)
        Dim found As New List(Of Control)
        For Each child As Control In parent.Controls
            found.Add(child)
            found.AddRange(Descendants(child))
        Next
        Return found
    End Function

    ''' <summary>
    ''' Disposes the forms the tests made, on their own thread. Left to the finalizers at exit, they
    ''' fail in Mono's X11 code and end the run with an error.
    ''' </summary>
    Public Class Forms
        Implements IDisposable
        Public Sub Dispose() Implements IDisposable.Dispose
            Ui.Run(Sub()
                       Dim made As Object = SLX300.My.MyProject.Forms
                       For Each field As FieldInfo In made.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
                           If TypeOf field.GetValue(made) Is Form Then CType(field.GetValue(made), Form).Dispose()
                       Next
                   End Sub)
        End Sub
    End Class

    ''' <summary>The main window's default instance, as the program's modules reach it.</summary>
    Public ReadOnly Property Main As SLX300.Main
        Get
            Return SLX300.My.MyProject.Forms.Main
        End Get
    End Property

    ''' <summary>The program's other forms, by their default instances.</summary>
    Friend ReadOnly Property App As SLX300.My.MyProject.MyForms
        Get
            Return SLX300.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Raises an event the tests cannot raise from outside, by calling its handler.</summary>
    Public Sub Raise(ByVal form As Form, ByVal handler As String, ByVal sender As Object, ByVal e As EventArgs)
        form.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(form, {sender, e})
    End Sub

    Private ReadOnly DataFile As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Registers.txt")

    ''' <summary>The device stand-in with the registers of its data file, as the tests found them.</summary>
    Public Function Device() As SLX300Device.ModbusDevice
        If standIn Is Nothing Then
            standIn = New SLX300Device.ModbusDevice(DataFile, 16)
            ' Open_ETH takes the port as a Short, so a free one below 32768.
            For Each port As Integer In Enumerable.Range(15020, 100)
                Try
                    standInPort = standIn.Start(port)
                    Exit For
                Catch ex As Net.Sockets.SocketException
                End Try
            Next
        End If
        Return standIn
    End Function

    ''' <summary>A register of the stand-in, as the module holds it.</summary>
    Public Function Register(ByVal address As Integer) As Integer
        Return Device().Registers(address)
    End Function

    ''' <summary>Registers of the stand-in read as the program's Short values.</summary>
    Public Function SignedRegisters(ByVal start As Integer, ByVal count As Integer) As Integer()
        Return Enumerable.Range(start, count).Select(Function(address) CInt(UINT16toINT16(Device().Registers(address)))).ToArray()
    End Function

    ''' <summary>Connects the main window, as SLX_COMM.Connect does, to the stand-in on its port with its first registers.</summary>
    Public Sub Connect()
        Device().Load(DataFile)
        Main.Show()
        SlaveID = 16
        Assert.True(Open_ETH("127.0.0.1", CShort(standInPort)))
        ConnectionSettings = "Connected ETH: 127.0.0.1"
        Main.Load_Isolynx()
    End Sub
End Module
