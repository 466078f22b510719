Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Shows frmMain as modApplInit does, drives its controls, and closes what a test opened.
''' </summary>
Friend Module modTestForms

    Friend Function frmShowMain() As frmMain
        Dim frm As New frmMain
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.Show()
        frm.Activate()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>
    ''' Types into a box and moves the focus on, which raises the box's Validating.
    ''' </summary>
    Friend Sub TypeInto(ByVal txtBox As TextBox, ByVal strText As String, ByVal txtNext As TextBox)
        txtBox.Focus()
        txtBox.Text = strText
        txtNext.Focus()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Raises a control's event through its protected On... method, as a click or the mouse does.
    ''' </summary>
    Friend Sub Raise(ByVal objControl As Control, ByVal strMethod As String, ByVal objArgs As EventArgs)
        GetType(Control).GetMethod(strMethod, BindingFlags.NonPublic Or BindingFlags.Instance) _
            .Invoke(objControl, New Object() {objArgs})
        Application.DoEvents()
    End Sub

    Friend Sub CloseForms()
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
            frm.Dispose()
        Next
    End Sub

    Friend Function intFreePort() As Integer
        Dim objListener As New TcpListener(IPAddress.Loopback, 0)
        objListener.Start()
        intFreePort = CType(objListener.LocalEndpoint, IPEndPoint).Port
        objListener.Stop()
    End Function

End Module
