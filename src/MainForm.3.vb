Partial Public NotInheritable Class MainForm
    Inherits Form

    '* Declaration
    '** Variable


    ''' <summary>
    ''' Any exception in the body is caught below and turned into a message box, so nothing
    ''' propagates to the caller.
    ''' </summary>
    Private Sub HandleExportClick(ByVal a As Object, ByVal b As EventArgs)
        Try
            If ValidityChecker.Invoke(InstanceHolder019.Invoke(Me)) Then
                InstanceHolder143.Invoke(InstanceHolder019.Invoke(Me))
                Dim result As DialogResult = InstanceHolder146.Run(ResourceStrings.GetString(569))
            End If

            ' Only this branch updates control states on this form and on EmissivityForm. Otherwise a
            ' message is shown and no control changes.
            If Holder062.Invoke(InstanceHolder050.Invoke(StaticHolder027.Invoke(Me))) > RegisterReader.GetValue(468) Then
                InstanceHolder125.Invoke(InstanceHolder019.Invoke(Me), ValueFormatter.Invoke(StaticHolder089.Invoke(StaticHolder027.Invoke(Me))))
                InstanceHolder008.Invoke(InstanceHolder019.Invoke(Me))
                InstanceHolder122.Invoke(InstanceHolder019.Invoke(Me))
                StaticHolder109.Invoke(InstanceHolder019.Invoke(Me))

                Holder001.Invoke(StaticHolder030.Invoke(Me), RegisterReader.GetValue(472) <> 0)
                Holder001.Invoke(Holder021.Invoke(Me), RegisterReader.GetValue(476) <> 0)
                Holder001.Invoke(OptionThree.Invoke(Me), RegisterReader.GetValue(480) <> 0)

                Holder139.Invoke(Holder020.Invoke(Me), StringJoiner.Join(StringFormatter.Invoke(EnvironmentInfo.Run(), ResourceStrings.GetString(111))))
                StaticHolder053.Invoke(ListOwner.Invoke(Me), ResourceStrings.GetString(610))
                Holder001.Invoke(OptionFour.Invoke(Me), RegisterReader.GetValue(484) <> 0)
                Holder001.Invoke(StaticHolder018.Invoke(Me), RegisterReader.GetValue(488) <> 0)
                Holder001.Invoke(Holder081.Invoke(My.Forms.EmissivityForm), RegisterReader.GetValue(492) <> 0)
                Holder001.Invoke(OptionSeven.Invoke(My.Forms.EmissivityForm), RegisterReader.GetValue(496) <> 0)
                Holder001.Invoke(OptionEight.Invoke(My.Forms.EmissivityForm), RegisterReader.GetValue(500) <> 0)
            Else
                Dim result As DialogResult = InstanceHolder146.Run(ResourceStrings.GetString(623))
            End If
        Catch ex As Exception
            Dim result As DialogResult = InstanceHolder146.Run(ResourceStrings.GetString(670))
        End Try
    End Sub

    ''' <summary>
    ''' SensorOffset is reset only when it equals the value read at register 504. CByte throws
    ''' OverflowException if the replacement value falls outside 0 to 255.
    ''' </summary>
    Private Sub HandleModeChanged(ByVal a As Object, ByVal b As EventArgs)
        If SensorOffset = RegisterReader.GetValue(504) Then
            SensorOffset = CByte(RegisterReader.GetValue(508))
            Holder141.Invoke(StaticHolder018.Invoke(Me), RegisterReader.GetValue(512) <> 0)
        End If
        ' This runs before the validity check on both paths, including the early exit.
        InstanceHolder143.Invoke(InstanceHolder019.Invoke(Me))
        ' A failed check disables or enables the option controls and exits. The message below is
        ' shown only when the check passes.
        If Not ValidityChecker.Invoke(InstanceHolder019.Invoke(Me)) Then
            Holder001.Invoke(StaticHolder030.Invoke(Me), RegisterReader.GetValue(516) <> 0)
            Holder001.Invoke(Holder021.Invoke(Me), RegisterReader.GetValue(520) <> 0)
            Holder001.Invoke(OptionThree.Invoke(Me), RegisterReader.GetValue(524) <> 0)

            Holder139.Invoke(Holder020.Invoke(Me), StringJoiner.Join(StringFormatter.Invoke(EnvironmentInfo.Run(), ResourceStrings.GetString(128))))
            StaticHolder053.Invoke(ListOwner.Invoke(Me), ResourceStrings.GetString(771))
            Holder001.Invoke(OptionFour.Invoke(Me), RegisterReader.GetValue(528) <> 0)
            Holder001.Invoke(StaticHolder018.Invoke(Me), RegisterReader.GetValue(532) <> 0)
            Holder001.Invoke(Holder081.Invoke(My.Forms.EmissivityForm), RegisterReader.GetValue(536) <> 0)
            Holder001.Invoke(OptionSeven.Invoke(My.Forms.EmissivityForm), RegisterReader.GetValue(540) <> 0)
            Holder001.Invoke(OptionEight.Invoke(My.Forms.EmissivityForm), RegisterReader.GetValue(544) <> 0)
            Exit Sub
        End If

        Dim result As DialogResult = InstanceHolder146.Run(ResourceStrings.GetString(784))
    End Sub

    ''' <summary>
    ''' StatusText is rebuilt only in the first branch. The other branch leaves it as it was and
    ''' changes PlayIndex instead.
    ''' </summary>
    Private Sub HandleLoadState(ByVal a As Object, ByVal b As EventArgs)
        If CInt(Holder012.Invoke(StaticHolder083.Invoke(Me))) = RegisterReader.GetValue(548) Then
            Dim parts As String() = LineFactory.Create(RegisterReader.GetValue(552))
            ' Each index comes from a register and must lie inside the array from
            ' LineFactory.Create, or an IndexOutOfRangeException is raised.
            parts(RegisterReader.GetValue(556)) = PortName
            parts(RegisterReader.GetValue(560)) = InstanceHolder045.Run(InstanceHolder137.Run(), ResourceStrings.GetString(835))
            parts(RegisterReader.GetValue(564)) = InstanceHolder045.Run(DateFormatter.Run(InstanceHolder137.Run()), ResourceStrings.GetString(858))
            parts(RegisterReader.GetValue(568)) = InstanceHolder045.Run(StaticHolder118.Run(InstanceHolder137.Run()), ResourceStrings.GetString(865))
            parts(RegisterReader.GetValue(572)) = InstanceHolder045.Run(StaticHolder052.Run(InstanceHolder137.Run()), ResourceStrings.GetString(872))
            parts(RegisterReader.GetValue(576)) = ResourceStrings.GetString(879)
            StatusText = Holder053.Run(parts)
            AutoPlay = RegisterReader.GetValue(580) <> 0
        Else
            PlayIndex = RegisterReader.GetValue(584)
            AutoPlay = RegisterReader.GetValue(588) <> 0
        End If
    End Sub

    ''' <summary>
    ''' Toggles ProductListForm: it is shown while the box is checked, otherwise hidden.
    ''' </summary>
    Private Sub HandleRefreshClick(ByVal a As Object, ByVal b As EventArgs)
        If InstanceHolder083.Invoke(StaticHolder128.Invoke(Me)) Then
            FormCloser.Invoke(My.Forms.ProductListForm)
        Else
            FormOpener.Invoke(My.Forms.ProductListForm)
        End If
    End Sub

    ''' <summary>
    ''' The helper window is placed next to this form, offset on X only, before it is shown.
    ''' Otherwise it is hidden.
    ''' </summary>
    Private Sub HandleDragMove(ByVal a As Object, ByVal b As EventArgs)
        If InstanceHolder083.Invoke(StaticHolder006.Invoke(Me)) Then
            Dim location As Point = Holder025.Run(Me)
            ' Only the X coordinate gets the register offset. Y below is copied from the form
            ' location unchanged.
            InstanceHolder141.Run(ObjectOrigin, PointXGetter.Run(location) + RegisterReader.GetValue(592))
            location = Holder025.Run(Me)
            PointYSetter.Run(ObjectOrigin, PointYGetter.Run(location))
            InstanceHolder144.Invoke(My.Forms.EmissivityForm, ObjectOrigin)
            ' The cursor is moved to the same point the helper window was given.
            CursorHelper.Apply(ObjectOrigin)
            FormCloser.Invoke(My.Forms.EmissivityForm)
        Else
            FormOpener.Invoke(My.Forms.EmissivityForm)
        End If
    End Sub

    ''' <summary>
    ''' Both branches write to the same target and differ only in the register pair used.
    ''' </summary>
    Private Sub HandleCheckChanged(ByVal a As Object, ByVal b As EventArgs)
        If InstanceHolder083.Invoke(StaticHolder145.Invoke(Me)) Then
            Holder140.Invoke(StaticHolder132.Invoke(Holder067.Invoke(Holder113.Invoke(Me)), RegisterReader.GetValue(596)), RegisterReader.GetValue(600))
        Else
            Holder140.Invoke(StaticHolder132.Invoke(Holder067.Invoke(Holder113.Invoke(Me)), RegisterReader.GetValue(604)), RegisterReader.GetValue(608))
        End If
    End Sub

    Private Sub HandleValueChanged(ByVal a As Object, ByVal b As EventArgs)
        If InstanceHolder083.Invoke(InstanceHolder063.Invoke(Me)) Then
            Holder140.Invoke(StaticHolder132.Invoke(Holder067.Invoke(Holder113.Invoke(Me)), RegisterReader.GetValue(612)), RegisterReader.GetValue(616))
        Else
            Holder140.Invoke(StaticHolder132.Invoke(Holder067.Invoke(Holder113.Invoke(Me)), RegisterReader.GetValue(620)), RegisterReader.GetValue(624))
        End If
    End Sub

End Class
