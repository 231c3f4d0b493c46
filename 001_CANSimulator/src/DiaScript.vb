' Edits the script kept in an NShape shape's Tag through a dialog whose keyword hints and timeout
' field depend on the shape's template name and a protocol byte. On load the Tag is split into an
' optional "***" marker, the script text and a trailing "### value" timeout. OK joins these back,
' in the same order, into the public script field. The timeout is used only for Verify shapes, or
' for Fault and Warn shapes when the protocol is 0, and the load and save code test that same
' condition. While frmPCUtility.online is set, the dialog only displays the script.
Imports Dataweb.NShape

Public Class DiaScript
    ''' <summary>
    ''' Shape whose Tag supplies the starting script and whose template and caption choose the
    ''' layout; it is only read here, never written.
    ''' </summary>
    Dim myShape As Shape
    ''' <summary>
    ''' Values 0, 1 and 2 select the hint lists; the code's own comments mark 1 as J1939 and 2 as
    ''' CANOpen, and any other value leaves the hints unset.
    ''' </summary>
    Dim myProtocol As Byte

    Sub New(ByVal m_shape As Shape, ByVal m_Protocol As Byte)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        myShape = m_shape
        myProtocol = m_Protocol

    End Sub
    ''' <summary>
    ''' Filled only by the OK handler; Cancel leaves it as it was.
    ''' </summary>
    Public script As String

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' Carries the "***" marker over from the original Tag so it survives the edit; a Tag that
        ' is Nothing or shorter than three characters has no marker.
        If myShape.Tag IsNot Nothing Then
            If myShape.Tag.ToString.Length >= 3 Then
                If myShape.Tag.ToString.Substring(0, 3).Equals("***") Then
                    script = "***"
                End If
            End If
        End If
        ' The editor text holds neither the marker nor the timeout, because the load handler
        ' stripped both.
        script &= scriptRichText.Tex
        If myShape.Template.ToString.Equals("Verify") Then
            script &= "### " & txtTimeout.Text
        End If
        ' Together with the Verify test above, this matches the condition in the load handler, so
        ' the timeout is written exactly when its field was in use. Example: a marked Verify tag,
        ' text "abc" and timeout "5" give "***abc### 5".
        If myProtocol = 0 Then
            If (myShape.Template.ToString.Equals("Fault") OrElse myShape.Template.ToString.Equals("Warn")) Then
                script &= "### " & txtTimeout.Text
            End If
        End If
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub DiaScript_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim txt As String
        Dim cnt As Integer
        Dim strtime As String
        Dim rCnt As Integer
        Dim rTime As String

        Me.Text = "State Script"
        ' When online, the script can be viewed but not edited or saved.
        If frmPCUtility.online Then
            scriptRichText.ReadOnl = True
            OK_Button.Enabled = False
        Else
            scriptRichText.ReadOnl = False
            OK_Button.Enabled = True
        End If

        ' The template name picks the group caption, the label and the hints; a name matching no
        ' case keeps the designer defaults.
        Select Case myShape.Template.ToString
            Case "Verify"
                GroupBox1.Text = "Script for Verify State"
                lblTimeout.Text = "  Time Out:"
                If myProtocol = 0 Then
                    scriptRichText.Hint = {"RxCANFrame", "DigitalInput", "AnalogInput", "RawAnalogInput",
                                           "FaultInput", "WarningInput", "ComErr", "Verify", "Debug", "DebugSng"}

                ElseIf myProtocol = 1 Then 'J1939
                    scriptRichText.Hint = {"DigitalInput", "AnalogInput", "RawAnalogInput",
                                           "FaultInput", "WarningInput", "Verify", "Debug", "DebugSng"}

                ElseIf myProtocol = 2 Then 'CANOpen
                    scriptRichText.Hint = {"RxCANOpen", "DigitalInput", "AnalogInput", "RawAnalogInput",
                                           "FaultInput", "WarningInput", "Verify", "Debug", "DebugSng"}

                End If

            Case "Fault"
                GroupBox1.Text = "Script for Fault State"
                If myProtocol = 0 Then
                    scriptRichText.Hint = {"RxCANFrame", "TxCANFrame", "DigitalInput", "AnalogInput", "RawAnalogInput",
                                           "FaultInput", "WarningInput", "ComErr", "Debug", "DebugSng"}
                    ' For protocol 0 fault states the same txtTimeout box is labelled as Tx
                    ' periods, but its value is still saved after "###".
                    lblTimeout.Text = "Tx Periods:"
                ElseIf myProtocol = 1 Then 'J1939
                    scriptRichText.Hint = {"TxJ1939", "DigitalInput", "AnalogInput", "RawAnalogInput",
                                           "FaultInput", "WarningInput", "Debug", "DebugSng"}
                    lblTimeout.Text = "  Time Out:"
                ElseIf myProtocol = 2 Then 'CANOpen
                    scriptRichText.Hint = {"RxCANOpen", "DigitalInput", "AnalogInput", "RawAnalogInput",
                                           "FaultInput", "WarningInput", "Debug", "DebugSng"}
                    lblTimeout.Text = "  Time Out:"
                End If

            Case "Warn"
                GroupBox1.Text = "Script for Warning State"
                If myProtocol = 0 Then
                    scriptRichText.Hint = {"RxCANFrame", "TxCANFrame", "DigitalInput", "AnalogInput", "RawAnalogInput",
                                           "WarningInput", "ComErr", "Debug", "DebugSng"}
                    lblTimeout.Text = "Tx Periods:"
                ElseIf myProtocol = 1 Then 'J1939
                    scriptRichText.Hint = {"TxJ1939", "DigitalInput", "AnalogInput", "RawAnalogInput",
                                           "WarningInput", "Debug", "DebugSng"}
                    lblTimeout.Text = "  Time Out:"
                ElseIf myProtocol = 2 Then 'CANOpen
                    scriptRichText.Hint = {"RxCANOpen", "DigitalInput", "AnalogInput", "RawAnalogInput",
                                           "WarningInput", "Debug", "DebugSng"}
                    lblTimeout.Text = "  Time Out:"
                End If

            Case "Action"
                GroupBox1.Text = "Script for Action State"
                lblTimeout.Text = "  Time Out:"
                If myProtocol = 0 Then
                    scriptRichText.Hint = {"RxCANFrame", "TxCANFrame", "DigitalInput", "AnalogInput", "RawAnalogInput",
                                           "FaultInput", "WarningInput", "ComErr", "Debug", "DebugSng"}
                ElseIf myProtocol = 1 Then 'J1939
                    scriptRichText.Hint = {"TxJ1939", "DigitalInput", "AnalogInput", "RawAnalogInput",
                                           "FaultInput", "WarningInput", "Debug", "DebugSng"}
                ElseIf myProtocol = 2 Then 'CANOpen
                    scriptRichText.Hint = {"RxCANOpen", "DigitalInput", "AnalogInput", "RawAnalogInput",
                                           "FaultInput", "WarningInput", "Debug", "DebugSng"}
                End If

            Case "Delay"
                GroupBox1.Text = "Script for Delay State"
                lblTimeout.Text = "  Time Out:"
                If myProtocol = 0 Then
                    scriptRichText.Hint = {"RxCANFrame", "Debug"}
                ElseIf myProtocol = 1 Then 'J1939
                    scriptRichText.Hint = {"Debug"}
                ElseIf myProtocol = 2 Then 'CANOpen
                    scriptRichText.Hint = {"RxCANOpen", "Debug"}
                End If
        End Select

        ' Caption 0 of the shape is added to the group title.
        Dim icap As Dataweb.NShape.Advanced.ICaptionedShape = myShape
        txt = icap.GetCaptionText(0)
        GroupBox1.Text &= ": " & txt

        ' Copies the Tag into the editor without the marker; any "### value" part stays in the
        ' text until it is trimmed below.
        If myShape.Tag IsNot Nothing Then
            If Len(myShape.Tag.ToString) >= 3 Then
                If myShape.Tag.ToString.Substring(0, 3).Equals("***") Then
                    scriptRichText.Tex = myShape.Tag.ToString.Substring(3)
                Else
                    scriptRichText.Tex = myShape.Tag
                End If
            Else
                scriptRichText.Tex = myShape.Tag
            End If
        End If


        ' The timeout parsing also removes the "###" suffix from the editor, so for other
        ' templates any such text stays visible in the script.
        If myShape.Template.ToString.Equals("Verify") OrElse (myProtocol = 0 AndAlso (myShape.Template.ToString.Equals("Fault") OrElse myShape.Template.ToString.Equals("Warn"))) Then
            If frmPCUtility.online Then
                txtTimeout.Enabled = False
            Else
                txtTimeout.Enabled = True
            End If

            If myShape.Tag Is Nothing Then
                txtTimeout.Text = "0"
            Else
                If myShape.Tag.ToString.Length >= 3 AndAlso myShape.Tag.ToString.Substring(0, 3).Equals("***") Then
                    ' A marked tag must be longer than six characters to hold both "***" and
                    ' "###".
                    If myShape.Tag.ToString.Length > 6 Then
                        cnt = InStr(myShape.Tag.ToString, "###")
                        If cnt > 0 Then
                            ' InStr is 1-based, so cnt + 2 used as a 0-based index starts just
                            ' past "###". Example: "***abc### 5" gives cnt = 7, Substring(9) = "
                            ' 5", trimmed to "5".
                            strtime = myShape.Tag.ToString.Substring(cnt + 2)
                            txtTimeout.Text = Trim(strtime)
                            cnt = InStr(scriptRichText.Tex, "###")
                            If cnt = 1 Then
                                scriptRichText.Tex = ""
                            Else
                                ' Searches the editor text rather than the Tag, because the editor
                                ' text lacks the marker and its offsets are three lower. In the
                                ' example, "abc### 5" finds "###" at 4 and keeps "abc".
                                scriptRichText.Tex = scriptRichText.Tex.Substring(0, cnt - 1)
                            End If
                        Else
                            txtTimeout.Text = "0"
                        End If
                    Else
                        txtTimeout.Text = "0"
                    End If
                ElseIf myShape.Tag.ToString.Length > 2 Then
                    ' Unmarked tags take the timeout after the last "###" but cut the editor text
                    ' at the first one, so these differ only when the script itself contains
                    ' "###".
                    rCnt = InStrRev(myShape.Tag.ToString, "###")
                    If rCnt > 0 Then
                        rTime = myShape.Tag.ToString.Substring(rCnt + 2)
                        txtTimeout.Text = Trim(rTime)
                        rCnt = InStr(scriptRichText.Tex, "###")
                        If rCnt = 1 Then
                            scriptRichText.Tex = ""
                        Else
                            scriptRichText.Tex = scriptRichText.Tex.Substring(0, rCnt - 1)
                        End If
                    Else
                        txtTimeout.Text = "0"
                    End If
                Else
                    txtTimeout.Text = "0"
                End If
            End If

        Else
            ' Other templates have no timeout, and OK appends none for them.
            txtTimeout.Enabled = False
        End If
    End Sub
End Class
