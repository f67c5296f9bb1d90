Partial Friend Class BaseUserControl

    ''' <summary>
    ''' The wizard step this page stands at.
    ''' </summary>
    Public Sub Initialize(ByVal index As Integer)
        _panelIndex = index
    End Sub

    ''' <summary>
    ''' The wizard that hosts this page; Nothing while the page is in no wizard.
    ''' </summary>
    Public Function GetWizard() As IWizardHost
        Return TryCast(Me.FindForm(), IWizardHost)
    End Function


    ''' <summary>
    ''' The host of this page, late bound (the wizard, which holds the port setting page).
    ''' </summary>
    Public Function GetHostForm() As Object
        Return Me.FindForm()
    End Function

    ''' <summary>
    ''' Whether the wizard's Next button is enabled on this page.
    ''' </summary>
    Public Overridable Function CanMoveNext() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Gives the focus to the checked radio button, else to the first visible one in tab order.
    ''' Pages call it from their Enter handler.
    ''' </summary>
    Protected Sub FocusChoice()
        Dim target As RadioButton = Nothing
        Dim radio As RadioButton
        For Each child As Control In Me.Controls
            radio = TryCast(child, RadioButton)
            If radio IsNot Nothing AndAlso radio.Visible Then
                If radio.Checked Then
                    radio.Focus()
                    Return
                End If
                If target Is Nothing OrElse radio.TabIndex < target.TabIndex Then
                    target = radio
                End If
            End If
        Next
        If target IsNot Nothing Then
            target.Focus()
        End If
    End Sub

End Class
