Imports TELTANORSystem.TELTANORNetBase

''' <summary>
''' Settings shared by the forms: the main tree's colours and bold, and the report form's place and
''' size, which the main window saves through QSSXDSProxy and applies at start.
''' </summary>
Module modGlobal
    Friend SettingsTreeForeColor As Color = Color.Black
    Friend SettingsTreeBackColor As Color = Color.White
    Friend SettingsTreeBold As Boolean = True
    Friend frmReportLocSize As Rectangle
    Friend __milestone As Integer

    ''' <summary>
    ''' Places the form at locSize. An empty locSize (nothing saved yet) leaves the form where it opens.
    ''' </summary>
    Friend Sub SetupFormLocSize(ByVal frm As Form, ByVal locSize As Rectangle, ByVal flag As Boolean)
        If locSize.IsEmpty Then Exit Sub
        frm.StartPosition = FormStartPosition.Manual
        frm.Location = locSize.Location
        frm.Size = locSize.Size
    End Sub

    Friend Sub SaveFormLocSize(ByVal frm As Form, ByRef locSize As Rectangle)
        If frm.WindowState = FormWindowState.Normal Then locSize = New Rectangle(frm.Location, frm.Size)
    End Sub

    ''' <summary>
    ''' Queues locSize as "x,y,width,height" under name; UpdateSettings stores it.
    ''' </summary>
    Friend Function SaveSettingFormLocSize(ByVal locSize As Rectangle, ByVal name As String) As Integer
        Return QSSXDSProxy.AddSettingsUpdate("GENERAL", name, String.Join(",", locSize.X, locSize.Y, locSize.Width, locSize.Height), name, False)
    End Function

    Friend Sub ApplySettingFormLocSize(ByRef locSize As Rectangle, ByVal name As String, ByVal defaultValue As String)
        Dim parts() As String = QSSXDSProxy.SettingValue("GENERAL", name, defaultValue).Split(","c)
        If parts.Length = 4 Then locSize = New Rectangle(CInt(parts(0)), CInt(parts(1)), CInt(parts(2)), CInt(parts(3)))
    End Sub
End Module
