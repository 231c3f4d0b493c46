''' <summary>
''' Shows one dial gauge, one editable value box, a name label and a unit label for each analog
''' input channel of up to four simulated devices, with each device on its own panel. On load, the
''' parent form's device configuration decides how many panels show, how each gauge's scale is
''' rounded and where each control sits in a two-column grid. The controls are built in code and
''' keyed by a Name holding device times 32 plus channel, which the event handlers split back to
''' find the right array cells. Each accepted change goes into the parent's shared value table and
''' is pushed through setAnalogValue to the other open windows of this type among the parent's MDI
''' children, so every copy shows the same values. Menu items set a block of channels, or all
''' channels, of the selected tab in one step.
''' </summary>
Public Class frmAnalogInput
    ''' <summary>
    ''' Owning form: it supplies ConFigDevice (device count, channel count, names, units, limits)
    ''' and the AnalogInput_g table of current values. That table is indexed (device, channel), the
    ''' reverse of the (channel, device) order used by the arrays in this form.
    ''' </summary>
    Dim myParant As frmPCUtility
    Dim FaultIN(4, 31) As CheckBox
    Dim DiscreteIN(4, 4) As CheckBox
    ''' <summary>
    ''' Value boxes, indexed (channel, device) with channel 0 to 31 and device 0 to 4, although Load
    ''' fills only device columns 0 to 3. Each box's Name text is the numeric key that the
    ''' validation handlers decode.
    ''' </summary>
    Dim AnalogValue(31, 4) As TextBox
    Dim AnalogName(31, 4) As Label
    Dim AnalogUnit(31, 4) As Label
    ''' <summary>
    ''' Gauges are stored (channel, device) like the other arrays. A gauge gets the same Name as the
    ''' value box in the same cell, so gauge_click can find the box beside it.
    ''' </summary>
    Dim agauge1(31, 4) As AGauge
    'set up device
    Public Sub New(par As frmPCUtility)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        myParant = par
    End Sub
    ''' <summary>
    ''' Called by another open window of this type after that window has changed a value, so this
    ''' one shows the same number. It updates only the gauge and the box and leaves the parent's
    ''' table to the caller. The channel and device are 0-based, and the cell must already have been
    ''' created by Load. The "f" format gives fixed-point text, so 12.5 shows as 12.50 in a culture
    ''' that uses a dot.
    ''' </summary>
    Public Sub setAnalogValue(ByVal AnalogNo As Integer, ByVal DeviceNo As Integer, ByVal AValue As Single)
        agauge1(AnalogNo, DeviceNo).Value = AValue
        AnalogValue(AnalogNo, DeviceNo).Text = AValue.ToString("f")
    End Sub
    ''' <summary>
    ''' Builds every control from the parent's configuration, so ConFigDevice and AnalogInput_g must
    ''' be filled before this form is shown. The four device blocks below repeat the same steps and
    ''' differ only in device column, target panel and a Name offset of 0, 32, 64 or 96.
    ''' </summary>
    Private Sub frmAnalogInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A device count outside 1 to 4 matches no case and leaves the panels as the designer set
        ' them.
        Select Case myParant.ConFigDevice.DeviceQty
            Case 1
                Me.panelDevice1.Visible = True
                Me.panelDevice2.Visible = False
                Me.panelDevice3.Visible = False
                Me.panelDevice4.Visible = False
            Case 2
                Me.panelDevice1.Visible = True
                Me.panelDevice2.Visible = True
                Me.panelDevice3.Visible = False
                Me.panelDevice4.Visible = False
            Case 3
                Me.panelDevice1.Visible = True
                Me.panelDevice2.Visible = True
                Me.panelDevice3.Visible = True
                Me.panelDevice4.Visible = False
            Case 4
                Me.panelDevice1.Visible = True
                Me.panelDevice2.Visible = True
                Me.panelDevice3.Visible = True
                Me.panelDevice4.Visible = True
        End Select
        'device 1
        For iCounter As Integer = 0 To myParant.ConFigDevice.AnalogInputQty - 1
            ' intTiks holds each whole number in turn: first the scale minimum, then the maximum,
            ' then the major step.
            Dim intTiks As Long
            agauge1(iCounter, 0) = New AGauge
            ' Rounds the configured minimum down to a multiple of 10 so the scale starts on a
            ' round mark. For example, -3.5 floors to -4, -4/10 = -0.4 floors to -1, and the
            ' result is -10; a minimum of 0 stays 0.
            intTiks = Math.Floor(myParant.ConFigDevice.AnalogInputMin(iCounter))
            intTiks = 10 * (Math.Floor(intTiks / 10))
            agauge1(iCounter, 0).MinValue = intTiks
            'Default Maxvalue must be a multiple of 10	

            intTiks = Math.Ceiling(myParant.ConFigDevice.AnalogInputMax(iCounter))
            ' A ceiling below 10 is kept as it is, so 7.3 gives 8. From 10 up the value is raised
            ' to the next multiple of 10, so 97.2 gives 98 and then 100.
            If intTiks < 10 Then
                intTiks = Math.Ceiling(intTiks)
            Else
                intTiks = 10 * (Math.Ceiling(intTiks / 10))
            End If
            agauge1(iCounter, 0).MaxValue = intTiks
            ' The major step is about a tenth of the span, rounded to a multiple of 10. For -10 to
            ' 100, the span of 110 integer-divides to 11; then 11/10 + 0.5 = 1.6 rounds to 2,
            ' giving major marks every 20.
            intTiks = (agauge1(iCounter, 0).MaxValue - agauge1(iCounter, 0).MinValue) \ 10
            intTiks = Convert.ToInt64(intTiks / 10 + 0.5)
            intTiks = 10 * intTiks
            ' A span under 10 rounds to a step of 0, so the step falls back to 1.
            If intTiks <= 0 Then intTiks = 1
            agauge1(iCounter, 0).ScaleLinesMajorStepValue = intTiks
            ' Nine minor ticks split each major step into ten parts.
            agauge1(iCounter, 0).ScaleLinesMinorTicks = 9
            agauge1(iCounter, 0).NeedleColor1 = AGaugeNeedleColor.Yellow
            agauge1(iCounter, 0).NeedleColor2 = Color.Olive

            ' --- Set the desired gauge range definitions:
            Dim range1 As New AGaugeRange(Color.Lime, agauge1(iCounter, 0).MinValue, agauge1(iCounter, 0).MaxValue, 75, 80)
            ' Both bands read MinValue and MaxValue after the rounding above, so they span the
            ' full rounded scale. They differ in colour and in their last two arguments, whose
            ' pairs 70 to 75 and 75 to 80 meet at 75.
            Dim range2 As New AGaugeRange(Color.FromArgb(192, 255, 192), agauge1(iCounter, 0).MinValue, agauge1(iCounter, 0).MaxValue, 70, 75)
            agauge1(iCounter, 0).GaugeRanges.Add(range1)
            agauge1(iCounter, 0).GaugeRanges.Add(range2)

            'Set AGauge presentation properties
            agauge1(iCounter, 0).Width = 260
            agauge1(iCounter, 0).Height = 200
            ' The center point (130, 100) is half of the 260 by 200 size set just above.
            agauge1(iCounter, 0).Center = New Point(130, 100)
            ' Name carries the key device*32 + channel; device is 0 here, so the key is just the
            ' channel. AnalogValue_validating, AnalogValue_Validated and gauge_click split the key
            ' back with \ 32 and Mod 32.
            agauge1(iCounter, 0).Name = CStr(iCounter + 0)
            ' A click on a gauge applies whatever is typed in its box; see gauge_click.
            AddHandler agauge1(iCounter, 0).Click, AddressOf gauge_click

            ' Each box is 60 wide, and the layout below centres it by taking 30 off the gauge's
            ' midpoint.
            AnalogValue(iCounter, 0) = New TextBox
            AnalogValue(iCounter, 0).Size = New Size(60, 20)
            ' The starting value comes from the parent's shared table, so a newly opened window
            ' shows values that other windows have already set.
            agauge1(iCounter, 0).Value = myParant.AnalogInput_g(0, iCounter)
            AnalogValue(iCounter, 0).Text = myParant.AnalogInput_g(0, iCounter)
            AnalogValue(iCounter, 0).TextAlign = HorizontalAlignment.Center
            AnalogValue(iCounter, 0).Name = CStr(iCounter + 0)
            ' Validating checks the typed text when the box loses focus, and Validated then
            ' commits it. WinForms raises Validated only when Validating did not cancel.
            AddHandler AnalogValue(iCounter, 0).Validating, AddressOf Me.AnalogValue_validating
            AddHandler AnalogValue(iCounter, 0).Validated, AddressOf Me.AnalogValue_Validated

            AnalogName(iCounter, 0) = New Label
            ' Name and unit come from the per-channel configuration, so every device shows the
            ' same labels for a given channel.
            AnalogName(iCounter, 0).Text = myParant.ConFigDevice.AnalogInputName(iCounter)
            AnalogName(iCounter, 0).TextAlign = ContentAlignment.TopCenter

            AnalogUnit(iCounter, 0) = New Label
            AnalogUnit(iCounter, 0).Text = myParant.ConFigDevice.AnalogInputUnit(iCounter)
            AnalogUnit(iCounter, 0).TextAlign = ContentAlignment.MiddleLeft

            ' Gauges sit two per row. Even channels go in the left column at x 0, and odd channels
            ' go in the right column at the first gauge's width plus 32, which is 292. Each row is
            ' the gauge height plus 80, or 280, tall, leaving room for the box and the name
            ' underneath. For example, channel 5 sits at (292, 560), its box at (392, 765) and its
            ' name at y 790.
            If iCounter > 1 Then
                If iCounter Mod 2 = 0 Then
                    agauge1(iCounter, 0).Location = New Point(0, (iCounter \ 2 - 0) * (agauge1(0, 0).Size.Height + 80))
                    AnalogValue(iCounter, 0).Location = New Point(CInt(agauge1(0, 0).Size.Width / 2 - 30), agauge1(iCounter, 0).Location.Y + agauge1(0, 0).Size.Height + 5)
                    ' The name label is centred under its gauge using the label's current width,
                    ' because no size is set on it here.
                    AnalogName(iCounter, 0).Location = New Point(CInt((agauge1(0, 0).Size.Width / 2) - (AnalogName(iCounter, 0).Width / 2)), AnalogValue(iCounter, 0).Location.Y + 25)
                Else
                    agauge1(iCounter, 0).Location = New Point(agauge1(0, 0).Size.Width + 32, 0 + (iCounter \ 2 - 0) * (agauge1(0, 0).Size.Height + 80))
                    AnalogValue(iCounter, 0).Location = New Point(CInt(agauge1(0, 0).Size.Width + 32 + (agauge1(0, 0).Size.Width / 2) - 30), agauge1(iCounter, 0).Location.Y + agauge1(0, 0).Size.Height + 5)
                    AnalogName(iCounter, 0).Location = New Point(CInt(agauge1(0, 0).Size.Width + 32 + (agauge1(0, 0).Size.Width / 2) - (AnalogName(iCounter, 0).Width / 2)), AnalogValue(iCounter, 0).Location.Y + 25)
                End If
            Else
                ' Channels 0 and 1 fill the first row at y 0, giving the same positions the row
                ' formula above would give for row 0.
                If iCounter Mod 2 = 0 Then
                    agauge1(iCounter, 0).Location = New Point(0, 0)
                    AnalogValue(iCounter, 0).Location = New Point(CInt(agauge1(0, 0).Size.Width / 2 - 30), agauge1(0, 0).Size.Height + 5)
                    AnalogName(iCounter, 0).Location = New Point(CInt((agauge1(0, 0).Size.Width / 2) - (AnalogName(iCounter, 0).Width / 2)), AnalogValue(iCounter, 0).Location.Y + 25)
                Else
                    agauge1(iCounter, 0).Location = New Point(agauge1(0, 0).Size.Width + 32, 0)
                    AnalogValue(iCounter, 0).Location = New Point(CInt(agauge1(0, 0).Size.Width + 32 + (agauge1(0, 0).Size.Width / 2) - 30), agauge1(0, 0).Size.Height + 5)
                    AnalogName(iCounter, 0).Location = New Point(CInt(agauge1(0, 0).Size.Width + 32 + (agauge1(0, 0).Size.Width / 2) - (AnalogName(iCounter, 0).Width / 2)), AnalogValue(iCounter, 0).Location.Y + 25)
                End If
            End If
            ' The unit label sits just right of the value box on the same line; for channel 5 that
            ' is x 392 + 60 = 452.
            AnalogUnit(iCounter, 0).Location = New Point(AnalogValue(iCounter, 0).Location.X + AnalogValue(iCounter, 0).Width, AnalogValue(iCounter, 0).Location.Y)

            ' Each device's controls go on that device's own panel, so hiding the panel in the
            ' Select above hides the whole block.
            panelDevice1.Controls.Add(agauge1(iCounter, 0))
            panelDevice1.Controls.Add(AnalogValue(iCounter, 0))
            panelDevice1.Controls.Add(AnalogName(iCounter, 0))
            panelDevice1.Controls.Add(AnalogUnit(iCounter, 0))

        Next
        ' Later blocks run only while the device count reaches them. With one device, the loops
        ' for devices 2 to 4 never run and their array cells stay Nothing.
        If myParant.ConFigDevice.DeviceQty <= 1 Then
            Exit Sub
        End If
        'device 2
        For iCounter As Integer = 0 To myParant.ConFigDevice.AnalogInputQty - 1
            Dim intTiks As Long
            ' Device 2 repeats the device 1 steps using array column 1 and panelDevice2.
            agauge1(iCounter, 1) = New AGauge
            intTiks = Math.Floor(myParant.ConFigDevice.AnalogInputMin(iCounter))
            intTiks = 10 * (Math.Floor(intTiks / 10))
            agauge1(iCounter, 1).MinValue = intTiks
            'Default Maxvalue must be a multiple of 10	

            intTiks = Math.Ceiling(myParant.ConFigDevice.AnalogInputMax(iCounter))
            If intTiks < 10 Then
                intTiks = Math.Ceiling(intTiks)
            Else
                intTiks = 10 * (Math.Ceiling(intTiks / 10))
            End If
            agauge1(iCounter, 1).MaxValue = intTiks
            intTiks = (agauge1(iCounter, 1).MaxValue - agauge1(iCounter, 1).MinValue) \ 10
            ' CInt rounds the same way as the Convert.ToInt64 call in device 1: to the nearest
            ' whole number, with halves going to the even one.
            intTiks = CInt(intTiks / 10 + 0.5)
            intTiks = 10 * intTiks
            If intTiks <= 0 Then intTiks = 1
            agauge1(iCounter, 1).ScaleLinesMajorStepValue = intTiks
            agauge1(iCounter, 1).ScaleLinesMinorTicks = 9
            agauge1(iCounter, 1).NeedleColor1 = AGaugeNeedleColor.Yellow
            agauge1(iCounter, 1).NeedleColor2 = Color.Olive

            ' --- Set the desired gauge range definitions:
            Dim range1 As New AGaugeRange(Color.Lime, agauge1(iCounter, 1).MinValue, agauge1(iCounter, 1).MaxValue, 75, 80)
            Dim range2 As New AGaugeRange(Color.FromArgb(192, 255, 192), agauge1(iCounter, 1).MinValue, agauge1(iCounter, 1).MaxValue, 70, 75)
            agauge1(iCounter, 1).GaugeRanges.Add(range1)
            agauge1(iCounter, 1).GaugeRanges.Add(range2)

            'Set AGauge presentation properties
            agauge1(iCounter, 1).Width = 260
            agauge1(iCounter, 1).Height = 200
            agauge1(iCounter, 1).Center = New Point(130, 100)
            ' Offset 32 marks device index 1. For example, channel 3 gets Name 35, which splits
            ' back as 35 \ 32 = 1 and 35 Mod 32 = 3.
            agauge1(iCounter, 1).Name = CStr(iCounter + 32)
            AddHandler agauge1(iCounter, 1).Click, AddressOf gauge_click

            AnalogValue(iCounter, 1) = New TextBox
            AnalogValue(iCounter, 1).Size = New Size(60, 20)
            agauge1(iCounter, 1).Value = myParant.AnalogInput_g(1, iCounter)
            AnalogValue(iCounter, 1).Text = myParant.AnalogInput_g(1, iCounter)
            AnalogValue(iCounter, 1).TextAlign = HorizontalAlignment.Center
            AnalogValue(iCounter, 1).Name = CStr(iCounter + 32)

            AddHandler AnalogValue(iCounter, 1).Validating, AddressOf Me.AnalogValue_validating
            AddHandler AnalogValue(iCounter, 1).Validated, AddressOf Me.AnalogValue_Validated

            AnalogName(iCounter, 1) = New Label
            AnalogName(iCounter, 1).Text = myParant.ConFigDevice.AnalogInputName(iCounter)
            AnalogName(iCounter, 1).TextAlign = ContentAlignment.TopCenter

            AnalogUnit(iCounter, 1) = New Label
            AnalogUnit(iCounter, 1).Text = myParant.ConFigDevice.AnalogInputUnit(iCounter)
            AnalogUnit(iCounter, 1).TextAlign = ContentAlignment.MiddleLeft

            If iCounter > 1 Then
                If iCounter Mod 2 = 0 Then
                    agauge1(iCounter, 1).Location = New Point(0, (iCounter \ 2 - 0) * (agauge1(0, 1).Size.Height + 80))
                    AnalogValue(iCounter, 1).Location = New Point(CInt(agauge1(0, 1).Size.Width / 2 - 30), agauge1(iCounter, 1).Location.Y + agauge1(0, 1).Size.Height + 5)
                    AnalogName(iCounter, 1).Location = New Point(CInt((agauge1(0, 1).Size.Width / 2) - (AnalogName(iCounter, 1).Width / 2)), AnalogValue(iCounter, 1).Location.Y + 25)
                Else
                    agauge1(iCounter, 1).Location = New Point(agauge1(0, 1).Size.Width + 32, 0 + (iCounter \ 2 - 0) * (agauge1(0, 1).Size.Height + 80))
                    AnalogValue(iCounter, 1).Location = New Point(CInt(agauge1(0, 1).Size.Width + 32 + (agauge1(0, 1).Size.Width / 2) - 30), agauge1(iCounter, 1).Location.Y + agauge1(0, 1).Size.Height + 5)
                    AnalogName(iCounter, 1).Location = New Point(CInt(agauge1(0, 1).Size.Width + 32 + (agauge1(0, 1).Size.Width / 2) - (AnalogName(iCounter, 1).Width / 2)), AnalogValue(iCounter, 1).Location.Y + 25)
                End If
            Else
                If iCounter Mod 2 = 0 Then
                    agauge1(iCounter, 1).Location = New Point(0, 0)
                    AnalogValue(iCounter, 1).Location = New Point(CInt(agauge1(0, 1).Size.Width / 2 - 30), agauge1(0, 1).Size.Height + 5)
                    AnalogName(iCounter, 1).Location = New Point(CInt((agauge1(0, 1).Size.Width / 2) - (AnalogName(iCounter, 1).Width / 2)), AnalogValue(iCounter, 1).Location.Y + 25)
                Else
                    agauge1(iCounter, 1).Location = New Point(agauge1(0, 1).Size.Width + 32, 0)
                    AnalogValue(iCounter, 1).Location = New Point(CInt(agauge1(0, 1).Size.Width + 32 + (agauge1(0, 1).Size.Width / 2) - 30), agauge1(0, 1).Size.Height + 5)
                    AnalogName(iCounter, 1).Location = New Point(CInt(agauge1(0, 1).Size.Width + 32 + (agauge1(0, 1).Size.Width / 2) - (AnalogName(iCounter, 1).Width / 2)), AnalogValue(iCounter, 1).Location.Y + 25)
                End If
            End If
            AnalogUnit(iCounter, 1).Location = New Point(AnalogValue(iCounter, 1).Location.X + AnalogValue(iCounter, 1).Width, AnalogValue(iCounter, 1).Location.Y)

            panelDevice2.Controls.Add(agauge1(iCounter, 1))
            panelDevice2.Controls.Add(AnalogValue(iCounter, 1))
            panelDevice2.Controls.Add(AnalogName(iCounter, 1))
            panelDevice2.Controls.Add(AnalogUnit(iCounter, 1))

        Next
        ' Stops before device 3 unless at least three devices are configured.
        If myParant.ConFigDevice.DeviceQty <= 2 Then
            Exit Sub
        End If
        'device 3
        For iCounter As Integer = 0 To myParant.ConFigDevice.AnalogInputQty - 1
            Dim intTiks As Long
            ' Device 3 uses array column 2, offset 64 and panelDevice3.
            agauge1(iCounter, 2) = New AGauge
            intTiks = Math.Floor(myParant.ConFigDevice.AnalogInputMin(iCounter))
            intTiks = 10 * (Math.Floor(intTiks / 10))
            agauge1(iCounter, 2).MinValue = intTiks
            'Default Maxvalue must be a multiple of 10	

            intTiks = Math.Ceiling(myParant.ConFigDevice.AnalogInputMax(iCounter))
            If intTiks < 10 Then
                intTiks = Math.Ceiling(intTiks)
            Else
                intTiks = 10 * (Math.Ceiling(intTiks / 10))
            End If
            agauge1(iCounter, 2).MaxValue = intTiks
            intTiks = (agauge1(iCounter, 2).MaxValue - agauge1(iCounter, 2).MinValue) \ 10
            intTiks = CInt(intTiks / 10 + 0.5)
            intTiks = 10 * intTiks
            If intTiks <= 0 Then intTiks = 1
            agauge1(iCounter, 2).ScaleLinesMajorStepValue = intTiks
            agauge1(iCounter, 2).ScaleLinesMinorTicks = 9
            agauge1(iCounter, 2).NeedleColor1 = AGaugeNeedleColor.Yellow
            agauge1(iCounter, 2).NeedleColor2 = Color.Olive

            ' --- Set the desired gauge range definitions:
            Dim range1 As New AGaugeRange(Color.Lime, agauge1(iCounter, 2).MinValue, agauge1(iCounter, 2).MaxValue, 75, 80)
            Dim range2 As New AGaugeRange(Color.FromArgb(192, 255, 192), agauge1(iCounter, 2).MinValue, agauge1(iCounter, 2).MaxValue, 70, 75)
            agauge1(iCounter, 2).GaugeRanges.Add(range1)
            agauge1(iCounter, 2).GaugeRanges.Add(range2)

            'Set AGauge presentation properties
            agauge1(iCounter, 2).Width = 260
            agauge1(iCounter, 2).Height = 200
            agauge1(iCounter, 2).Center = New Point(130, 100)
            ' Channel 3 of this device gets Name 67, which splits back as 67 \ 32 = 2 and 67 Mod
            ' 32 = 3.
            agauge1(iCounter, 2).Name = CStr(iCounter + 64)
            AddHandler agauge1(iCounter, 2).Click, AddressOf gauge_click

            AnalogValue(iCounter, 2) = New TextBox
            AnalogValue(iCounter, 2).Size = New Size(60, 20)
            agauge1(iCounter, 2).Value = myParant.AnalogInput_g(2, iCounter)
            AnalogValue(iCounter, 2).Text = myParant.AnalogInput_g(2, iCounter)
            AnalogValue(iCounter, 2).TextAlign = HorizontalAlignment.Center
            AnalogValue(iCounter, 2).Name = CStr(iCounter + 64)

            AddHandler AnalogValue(iCounter, 2).Validating, AddressOf Me.AnalogValue_validating
            AddHandler AnalogValue(iCounter, 2).Validated, AddressOf Me.AnalogValue_Validated
            AnalogName(iCounter, 2) = New Label
            AnalogName(iCounter, 2).Text = myParant.ConFigDevice.AnalogInputName(iCounter)
            AnalogName(iCounter, 2).TextAlign = ContentAlignment.TopCenter

            AnalogUnit(iCounter, 2) = New Label
            AnalogUnit(iCounter, 2).Text = myParant.ConFigDevice.AnalogInputUnit(iCounter)
            AnalogUnit(iCounter, 2).TextAlign = ContentAlignment.MiddleLeft

            If iCounter > 1 Then
                If iCounter Mod 2 = 0 Then
                    agauge1(iCounter, 2).Location = New Point(0, (iCounter \ 2 - 0) * (agauge1(0, 2).Size.Height + 80))
                    AnalogValue(iCounter, 2).Location = New Point(CInt(agauge1(0, 2).Size.Width / 2 - 30), agauge1(iCounter, 2).Location.Y + agauge1(0, 2).Size.Height + 5)
                    AnalogName(iCounter, 2).Location = New Point(CInt((agauge1(0, 2).Size.Width / 2) - (AnalogName(iCounter, 2).Width / 2)), AnalogValue(iCounter, 2).Location.Y + 25)
                Else
                    agauge1(iCounter, 2).Location = New Point(agauge1(0, 2).Size.Width + 32, 0 + (iCounter \ 2 - 0) * (agauge1(0, 2).Size.Height + 80))
                    AnalogValue(iCounter, 2).Location = New Point(CInt(agauge1(0, 2).Size.Width + 32 + (agauge1(0, 2).Size.Width / 2) - 30), agauge1(iCounter, 2).Location.Y + agauge1(0, 2).Size.Height + 5)
                    AnalogName(iCounter, 2).Location = New Point(CInt(agauge1(0, 2).Size.Width + 32 + (agauge1(0, 2).Size.Width / 2) - (AnalogName(iCounter, 2).Width / 2)), AnalogValue(iCounter, 2).Location.Y + 25)
                End If
            Else
                If iCounter Mod 2 = 0 Then
                    agauge1(iCounter, 2).Location = New Point(0, 0)
                    AnalogValue(iCounter, 2).Location = New Point(CInt(agauge1(0, 2).Size.Width / 2 - 30), agauge1(0, 2).Size.Height + 5)
                    AnalogName(iCounter, 2).Location = New Point(CInt((agauge1(0, 2).Size.Width / 2) - (AnalogName(iCounter, 2).Width / 2)), AnalogValue(iCounter, 2).Location.Y + 25)
                Else
                    agauge1(iCounter, 2).Location = New Point(agauge1(0, 2).Size.Width + 32, 0)
                    AnalogValue(iCounter, 2).Location = New Point(CInt(agauge1(0, 2).Size.Width + 32 + (agauge1(0, 2).Size.Width / 2) - 30), agauge1(0, 2).Size.Height + 5)
                    AnalogName(iCounter, 2).Location = New Point(CInt(agauge1(0, 2).Size.Width + 32 + (agauge1(0, 2).Size.Width / 2) - (AnalogName(iCounter, 2).Width / 2)), AnalogValue(iCounter, 2).Location.Y + 25)
                End If
            End If
            AnalogUnit(iCounter, 2).Location = New Point(AnalogValue(iCounter, 2).Location.X + AnalogValue(iCounter, 2).Width, AnalogValue(iCounter, 2).Location.Y)

            panelDevice3.Controls.Add(agauge1(iCounter, 2))
            panelDevice3.Controls.Add(AnalogValue(iCounter, 2))
            panelDevice3.Controls.Add(AnalogName(iCounter, 2))
            panelDevice3.Controls.Add(AnalogUnit(iCounter, 2))

        Next
        ' Device 4 is built only when the count is 4 or more.
        If myParant.ConFigDevice.DeviceQty <= 3 Then
            Exit Sub
        End If
        'device 4
        For iCounter As Integer = 0 To myParant.ConFigDevice.AnalogInputQty - 1
            Dim intTiks As Long
            ' Device 4 uses array column 3, offset 96 and panelDevice4.
            agauge1(iCounter, 3) = New AGauge
            intTiks = Math.Floor(myParant.ConFigDevice.AnalogInputMin(iCounter))
            intTiks = 10 * (Math.Floor(intTiks / 10))
            agauge1(iCounter, 3).MinValue = intTiks
            'Default Maxvalue must be a multiple of 10	

            intTiks = Math.Ceiling(myParant.ConFigDevice.AnalogInputMax(iCounter))
            If intTiks < 10 Then
                intTiks = Math.Ceiling(intTiks)
            Else
                intTiks = 10 * (Math.Ceiling(intTiks / 10))
            End If
            agauge1(iCounter, 3).MaxValue = intTiks
            intTiks = (agauge1(iCounter, 3).MaxValue - agauge1(iCounter, 3).MinValue) \ 10
            intTiks = CInt(intTiks / 10 + 0.5)
            intTiks = 10 * intTiks
            If intTiks <= 0 Then intTiks = 1
            agauge1(iCounter, 3).ScaleLinesMajorStepValue = intTiks
            agauge1(iCounter, 3).ScaleLinesMinorTicks = 9
            agauge1(iCounter, 3).NeedleColor1 = AGaugeNeedleColor.Yellow
            agauge1(iCounter, 3).NeedleColor2 = Color.Olive

            ' --- Set the desired gauge range definitions:
            Dim range1 As New AGaugeRange(Color.Lime, agauge1(iCounter, 3).MinValue, agauge1(iCounter, 3).MaxValue, 75, 80)
            Dim range2 As New AGaugeRange(Color.FromArgb(192, 255, 192), agauge1(iCounter, 3).MinValue, agauge1(iCounter, 3).MaxValue, 70, 75)
            agauge1(iCounter, 3).GaugeRanges.Add(range1)
            agauge1(iCounter, 3).GaugeRanges.Add(range2)

            'Set AGauge presentation properties
            agauge1(iCounter, 3).Width = 260
            agauge1(iCounter, 3).Height = 200
            agauge1(iCounter, 3).Center = New Point(130, 100)
            ' Offset 96 gives keys from 96 up, which decode to device index 3. The split holds
            ' only while the channel stays below 32, which matches the arrays' channel bound of
            ' 31.
            agauge1(iCounter, 3).Name = CStr(iCounter + 96)
            AddHandler agauge1(iCounter, 3).Click, AddressOf gauge_click

            AnalogValue(iCounter, 3) = New TextBox
            AnalogValue(iCounter, 3).Size = New Size(60, 20)
            agauge1(iCounter, 3).Value = myParant.AnalogInput_g(3, iCounter)
            AnalogValue(iCounter, 3).Text = myParant.AnalogInput_g(3, iCounter)
            AnalogValue(iCounter, 3).TextAlign = HorizontalAlignment.Center
            AnalogValue(iCounter, 3).Name = CStr(iCounter + 96)

            AddHandler AnalogValue(iCounter, 3).Validating, AddressOf Me.AnalogValue_validating
            AddHandler AnalogValue(iCounter, 3).Validated, AddressOf Me.AnalogValue_Validated

            AnalogName(iCounter, 3) = New Label
            AnalogName(iCounter, 3).Text = myParant.ConFigDevice.AnalogInputName(iCounter)
            AnalogName(iCounter, 3).TextAlign = ContentAlignment.TopCenter
            AnalogUnit(iCounter, 3) = New Label
            AnalogUnit(iCounter, 3).Text = myParant.ConFigDevice.AnalogInputUnit(iCounter)
            AnalogUnit(iCounter, 3).TextAlign = ContentAlignment.MiddleLeft

            If iCounter > 1 Then
                If iCounter Mod 2 = 0 Then
                    agauge1(iCounter, 3).Location = New Point(0, (iCounter \ 2 - 0) * (agauge1(0, 3).Size.Height + 80))
                    AnalogValue(iCounter, 3).Location = New Point(CInt(agauge1(0, 3).Size.Width / 2 - 30), agauge1(iCounter, 3).Location.Y + agauge1(0, 3).Size.Height + 5)
                    AnalogName(iCounter, 3).Location = New Point(CInt((agauge1(0, 3).Size.Width / 2) - (AnalogName(iCounter, 3).Width / 2)), AnalogValue(iCounter, 3).Location.Y + 25)
                Else
                    agauge1(iCounter, 3).Location = New Point(agauge1(0, 3).Size.Width + 32, 0 + (iCounter \ 2 - 0) * (agauge1(0, 3).Size.Height + 80))
                    AnalogValue(iCounter, 3).Location = New Point(CInt(agauge1(0, 3).Size.Width + 32 + (agauge1(0, 3).Size.Width / 2) - 30), agauge1(iCounter, 3).Location.Y + agauge1(0, 3).Size.Height + 5)
                    AnalogName(iCounter, 3).Location = New Point(CInt(agauge1(0, 3).Size.Width + 32 + (agauge1(0, 3).Size.Width / 2) - (AnalogName(iCounter, 3).Width / 2)), AnalogValue(iCounter, 3).Location.Y + 25)
                End If
            Else
                If iCounter Mod 2 = 0 Then
                    agauge1(iCounter, 3).Location = New Point(0, 0)
                    AnalogValue(iCounter, 3).Location = New Point(CInt(agauge1(0, 3).Size.Width / 2 - 30), agauge1(0, 3).Size.Height + 5)
                    AnalogName(iCounter, 3).Location = New Point(CInt((agauge1(0, 3).Size.Width / 2) - (AnalogName(iCounter, 3).Width / 2)), AnalogValue(iCounter, 3).Location.Y + 25)
                Else
                    agauge1(iCounter, 3).Location = New Point(agauge1(0, 3).Size.Width + 32, 0)
                    AnalogValue(iCounter, 3).Location = New Point(CInt(agauge1(0, 3).Size.Width + 32 + (agauge1(0, 3).Size.Width / 2) - 30), agauge1(0, 3).Size.Height + 5)
                    AnalogName(iCounter, 3).Location = New Point(CInt(agauge1(0, 3).Size.Width + 32 + (agauge1(0, 3).Size.Width / 2) - (AnalogName(iCounter, 3).Width / 2)), AnalogValue(iCounter, 3).Location.Y + 25)
                End If
            End If
            AnalogUnit(iCounter, 3).Location = New Point(AnalogValue(iCounter, 3).Location.X + AnalogValue(iCounter, 3).Width, AnalogValue(iCounter, 3).Location.Y)

            panelDevice4.Controls.Add(agauge1(iCounter, 3))
            panelDevice4.Controls.Add(AnalogValue(iCounter, 3))
            panelDevice4.Controls.Add(AnalogName(iCounter, 3))
            panelDevice4.Controls.Add(AnalogUnit(iCounter, 3))
        Next
    End Sub

    ''' <summary>
    ''' Checks one value box before focus leaves it; sender is late-bound, so its name and text are
    ''' read at run time. Bad text or an out-of-range number sets e.Cancel, which keeps focus in the
    ''' box, paints it yellow and shows a message. A good value restores the normal window colour.
    ''' The device part of the key is decoded but not used, because the limits are per channel only,
    ''' so every device shares the same minimum and maximum.
    ''' </summary>
    Private Sub AnalogValue_validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim xx, iCounter, iDevice As Integer
        Dim analog_g As Single

        xx = CInt(sender.name)
        iDevice = xx \ 32
        iCounter = xx Mod 32

        Try
            ' Convert.ToSingle parses by the current culture, so an empty box or non-numeric text
            ' throws and lands in the Catch.
            analog_g = Convert.ToSingle(sender.text)

        Catch ex As System.Exception
            e.Cancel = True
            sender.backcolor = Color.Yellow
            MsgBox("Value must be float or integer")
            Exit Sub
        End Try
        ' The limits are the raw configured values, not the rounded gauge scale. With a minimum of
        ' -3.5, the value -5 is refused even though the dial starts at -10.
        If analog_g < myParant.ConFigDevice.AnalogInputMin(iCounter) OrElse analog_g > myParant.ConFigDevice.AnalogInputMax(iCounter) Then
            e.Cancel = True
            sender.backcolor = Color.Yellow
            MsgBox("Value must be between " & myParant.ConFigDevice.AnalogInputMin(iCounter) & " amd " & myParant.ConFigDevice.AnalogInputMax(iCounter))
            Exit Sub
        End If
        sender.backcolor = SystemColors.Window

    End Sub
    ''' <summary>
    ''' Commits a box's text after Validating has accepted it, so the parse here does not repeat the
    ''' checks. It sets this window's gauge, stores the value in the parent's table at (device,
    ''' channel), then calls setAnalogValue on each other window of this type among the parent's MDI
    ''' children. The check against Me skips this window, whose controls are already up to date.
    ''' </summary>
    Private Sub AnalogValue_Validated(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim xx, iCounter, iDevice As Integer
        Dim analog_g As Single

        xx = CInt(sender.name)
        iDevice = xx \ 32
        iCounter = xx Mod 32
        analog_g = Convert.ToSingle(sender.text)

        agauge1(iCounter, iDevice).Value = analog_g
        myParant.AnalogInput_g(iDevice, iCounter) = analog_g

        Dim cForm As Form
        For Each cForm In myParant.MdiChildren
            If (cForm IsNot Me) Then
                ' The exact type match means only windows of this form class receive the update.
                If cForm.GetType Is GetType(frmAnalogInput) Then
                    DirectCast(cForm, frmAnalogInput).setAnalogValue(iCounter, iDevice, analog_g)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lets a click on a gauge apply its box's text without a focus change. It repeats the parse
    ''' and range checks of AnalogValue_validating; on failure it only marks the box yellow and
    ''' returns, leaving the gauge and the stored value unchanged. A valid value takes the same path
    ''' as AnalogValue_Validated: this gauge, then the parent's table, then every other open window
    ''' of this type.
    ''' </summary>
    Private Sub gauge_click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim xx, iCounter, iDevice As Integer

        Dim analog_g As Single

        xx = CInt(sender.name)
        iDevice = xx \ 32
        iCounter = xx Mod 32

        Try
            ' The gauge's Name equals its box's Name, so the decoded pair selects the box beside
            ' the clicked gauge.
            analog_g = Convert.ToSingle(AnalogValue(iCounter, iDevice).Text)
        Catch ex As System.Exception
            AnalogValue(iCounter, iDevice).BackColor = Color.Yellow
            MsgBox("Value must be float or integer")
            Exit Sub
        End Try

        If analog_g < myParant.ConFigDevice.AnalogInputMin(iCounter) OrElse analog_g > myParant.ConFigDevice.AnalogInputMax(iCounter) Then
            AnalogValue(iCounter, iDevice).BackColor = Color.Yellow
            MsgBox("Value must be between " & myParant.ConFigDevice.AnalogInputMin(iCounter) & " amd " & myParant.ConFigDevice.AnalogInputMax(iCounter))
            Exit Sub
        End If

        AnalogValue(iCounter, iDevice).BackColor = SystemColors.Window

        agauge1(iCounter, iDevice).Value = analog_g
        myParant.AnalogInput_g(iDevice, iCounter) = analog_g
        Dim cForm As Form
        For Each cForm In myParant.MdiChildren
            If (cForm IsNot Me) Then
                If cForm.GetType Is GetType(frmAnalogInput) Then
                    DirectCast(cForm, frmAnalogInput).setAnalogValue(iCounter, iDevice, analog_g)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sets a block of channels on the selected tab to one common value through three input boxes:
    ''' the first channel, the last channel, then the value. An empty answer, which InputBox returns
    ''' on Cancel, ends the action with nothing changed. Every failed check also ends it before any
    ''' value is written.
    ''' </summary>
    Private Sub SetGroupAnalogValueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetGroupAnalogValueToolStripMenuItem.Click
        Dim analog_g_start As Single
        Dim Min_group, Max_group As Single
        Dim istart, iend As Integer
        Dim str As String
        str = InputBox("Please type the first Analog Number (1-based) in the Group Analogs", "Group Analog Inputs", "1")
        If str = "" Then Exit Sub
        Try
            ' Convert.ToInt16 throws on non-numeric text and on numbers outside the Int16 range,
            ' and both cases are caught below. The numbers are 1-based, so 1 means array index 0.
            istart = Convert.ToInt16(str)
        Catch ex As Exception
            MsgBox("Analog Number (1-based) in the Group Analogs must be integer between 1 to " & myParant.ConFigDevice.AnalogInputQty, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        If istart <= 0 OrElse istart > myParant.ConFigDevice.AnalogInputQty Then
            MsgBox("Analog Number (1-based) in the Group Analogs must be integer between 1 to " & myParant.ConFigDevice.AnalogInputQty, MsgBoxStyle.Critical)
            Exit Sub
        End If
        str = InputBox("Please type the last Analog Number (1-based) in the Group Analogs", "Group Analog Inputs", myParant.ConFigDevice.AnalogInputQty)
        If str = "" Then Exit Sub
        Try
            iend = Convert.ToInt16(str)
        Catch ex As Exception
            MsgBox("Analog Number (1-based) in the Group Analogs must be integer between 1 to " & myParant.ConFigDevice.AnalogInputQty, MsgBoxStyle.Critical)
            Exit Sub
        End Try

        ' iend must be at least istart, so the block always holds one or more channels.
        If iend < istart OrElse iend > myParant.ConFigDevice.AnalogInputQty Then
            MsgBox("The last analog Number (1-based) in the Group Analogs must be integer between " & istart & " to " & myParant.ConFigDevice.AnalogInputQty, MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The allowed value is the overlap of every channel range in the block: the largest
        ' minimum and the smallest maximum. For example, ranges 0 to 100 and 20 to 50 give 20 to
        ' 50. Ranges 0 to 10 and 20 to 30 give a minimum of 20 above a maximum of 10, so there is
        ' no overlap and the action is refused below.
        Min_group = myParant.ConFigDevice.AnalogInputMin(istart - 1)
        Max_group = myParant.ConFigDevice.AnalogInputMax(istart - 1)
        For iCounter As Integer = istart - 1 To iend - 1
            If myParant.ConFigDevice.AnalogInputMin(iCounter) > Min_group Then
                Min_group = myParant.ConFigDevice.AnalogInputMin(iCounter)
            End If
            If myParant.ConFigDevice.AnalogInputMax(iCounter) < Max_group Then
                Max_group = myParant.ConFigDevice.AnalogInputMax(iCounter)
            End If
        Next
        If Min_group > Max_group Then
            MsgBox("You cannot use this group analog because they has no ovelapping range" & myParant.ConFigDevice.AnalogInputQty, MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The smallest allowed value is offered as the default answer.
        str = InputBox("Please type the analog Value for this Group Analogs", "Group Analog Inputs", Min_group)
        If str = "" Then Exit Sub
        Try
            analog_g_start = Convert.ToSingle(str)
        Catch ex As Exception
            MsgBox("Analog value for the Group Analogs must be float value" & myParant.ConFigDevice.AnalogInputQty, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        If analog_g_start < Min_group OrElse analog_g_start > Max_group Then
            MsgBox("Analog value for the Group Analogs must be float value between " & Min_group & " to " & Max_group, MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The selected tab index is used as the device column, so the tab order must match the
        ' device order. The parent's table and the other windows are updated channel by channel.
        For iCounter As Integer = istart - 1 To iend - 1
            ' Setting Text from code does not raise Validating or Validated, so the gauge, the
            ' table and the other windows are written directly here.
            AnalogValue(iCounter, tabControl1.SelectedIndex).Text = analog_g_start
            agauge1(iCounter, tabControl1.SelectedIndex).Value = analog_g_start
            myParant.AnalogInput_g(tabControl1.SelectedIndex, iCounter) = analog_g_start
            Dim cForm As Form
            For Each cForm In myParant.MdiChildren
                If (cForm IsNot Me) Then
                    If cForm.GetType Is GetType(frmAnalogInput) Then
                        DirectCast(cForm, frmAnalogInput).setAnalogValue(iCounter, tabControl1.SelectedIndex, analog_g_start)
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Sets every channel of the selected tab's device to its own configured minimum. Each value is
    ''' then copied to the parent's table and to the other open windows of this type, just as a
    ''' validated edit would be.
    ''' </summary>
    Private Sub ClearAllAnalogValuesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearAllAnalogValuesToolStripMenuItem.Click
        For iCounter As Integer = 0 To myParant.ConFigDevice.AnalogInputQty - 1
            ' The Single minimum is converted to text implicitly in the current culture's number
            ' format.
            AnalogValue(iCounter, Me.tabControl1.SelectedIndex).Text = myParant.ConFigDevice.AnalogInputMin(iCounter)
            agauge1(iCounter, Me.tabControl1.SelectedIndex).Value = myParant.ConFigDevice.AnalogInputMin(iCounter)
            myParant.AnalogInput_g(Me.tabControl1.SelectedIndex, iCounter) = myParant.ConFigDevice.AnalogInputMin(iCounter)
            Dim cForm As Form
            For Each cForm In myParant.MdiChildren
                If (cForm IsNot Me) Then
                    If cForm.GetType Is GetType(frmAnalogInput) Then
                        DirectCast(cForm, frmAnalogInput).setAnalogValue(iCounter, Me.tabControl1.SelectedIndex, myParant.ConFigDevice.AnalogInputMin(iCounter))
                    End If
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Works like the clear action but uses each channel's configured maximum. Both actions bypass
    ''' the validation handlers, and their values are the very limits those handlers check against,
    ''' so they always lie in range.
    ''' </summary>
    Private Sub SetAllAnalogsToMaximumToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetAllAnalogsToMaximumToolStripMenuItem.Click
        For iCounter As Integer = 0 To myParant.ConFigDevice.AnalogInputQty - 1
            AnalogValue(iCounter, Me.tabControl1.SelectedIndex).Text = myParant.ConFigDevice.AnalogInputMax(iCounter)
            agauge1(iCounter, Me.tabControl1.SelectedIndex).Value = myParant.ConFigDevice.AnalogInputMax(iCounter)
            myParant.AnalogInput_g(Me.tabControl1.SelectedIndex, iCounter) = myParant.ConFigDevice.AnalogInputMax(iCounter)
            Dim cForm As Form
            For Each cForm In myParant.MdiChildren
                If (cForm IsNot Me) Then
                    If cForm.GetType Is GetType(frmAnalogInput) Then
                        DirectCast(cForm, frmAnalogInput).setAnalogValue(iCounter, Me.tabControl1.SelectedIndex, myParant.ConFigDevice.AnalogInputMax(iCounter))
                    End If
                End If
            Next
        Next
    End Sub
End Class
