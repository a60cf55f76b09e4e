Imports SytaVan.CLN__STD

Partial Public Class FRMDIGETE
  Inherits FRM__CHIL

  '*--------------------------------------------------------------------------------*
  ' Checks what the telematic file needs before it is generated (the A and B records); the first
  ' missing or wrong field is reported, its tab shown and False returned.
  Public Overridable Function CheckSelection() As Boolean
    ' Checks run in tab order: tab 0, then tab 1 (only when ckSelTab is checked), then tab 2. Each
    ' test returns at once, so only the earliest bad field is reported and focused.
    Try
      ' Both fields are required. The VAT number uses CheckCfpi mode 2 and the fiscal code uses
      ' mode 3, the same split as edB27_Validated and edB2_Validated.
      If Not CampoOk(edB27, 0, LabelB27.Text, True, AddressOf IsPiva) Then Return False
      If Not CampoOk(edB2, 0, LabelB2.Text, True, AddressOf IsCf) Then Return False
      ' The phone is optional. Because IsNumero sees the trimmed text, an inner space or a "+"
      ' fails, e.g. "02 1234".
      If Not CampoOk(edB29, 0, LabelB29.Text, False, AddressOf IsNumero) Then Return False
      If Not CampoOk(edB31, 0, LabelB31.Text, False, AddressOf IsEmail) Then Return False
      ' bPersonaFisica is set by FRMDIGETE_Load from tb_azpersfg. Only the group that Load left
      ' enabled is checked: personal data, or the company name.
      If bPersonaFisica Then
        If Not CampoOk(edB32, 0, "Cognome", True, Nothing) Then Return False
        If Not CampoOk(edB33, 0, "Nome", True, Nothing) Then Return False
        ' An option pair has no text to test, so both options are read directly. The error focuses
        ' the first option.
        If Not opB34_0.Checked AndAlso Not opB34_1.Checked Then Return ErrSel(opB34_0, 0, fmFrame3.Text, "campo obbligatorio")
        If Not CampoOk(edB35, 0, LabelB35.Text, True, AddressOf IsData) Then Return False
        If Not CampoOk(edB36, 0, LabelB36.Text, True, Nothing) Then Return False
        If Not CampoOk(edB37, 0, LabelB37.Text, True, AddressOf IsProvincia) Then Return False
      Else
        If Not CampoOk(edB38, 0, LabelB38.Text, True, Nothing) Then Return False
      End If
      If ckSelTab.Checked Then
        If Not CampoOk(edB41, 1, LabelB41.Text, True, AddressOf IsCf) Then Return False
        ' "00" is the default that Load restores when nothing was stored, so a combo left on it
        ' counts as no charge chosen.
        If NTSCStr(cbB42.SelectedValue) = "00" Then Return ErrSel(cbB42, 1, LabelB42.Text, "campo obbligatorio")
        ' Optional, but a filled value must pass the same mode-2 check as edB27.
        If Not CampoOk(edB20, 1, lbB20.Text, False, AddressOf IsPiva) Then Return False
        If Not CampoOk(edB45, 1, LabelB45.Text, True, Nothing) Then Return False
        If Not CampoOk(edB46, 1, LabelB46.Text, True, Nothing) Then Return False
        If Not CampoOk(edB48, 1, LabelB48.Text, True, AddressOf IsData) Then Return False
        If Not CampoOk(edB49, 1, LabelB49.Text, True, Nothing) Then Return False
        If Not CampoOk(edB50, 1, LabelB50.Text, True, AddressOf IsProvincia) Then Return False
      End If
      ' At least one of the six flags is required. ckB49_CheckedChanged clears B50-B53 when B49 is
      ' checked, so a valid state is B49 (with or without B54) or some mix of B50-B54.
      If Not (ckB49.Checked Or ckB50.Checked Or ckB51.Checked Or ckB52.Checked Or ckB53.Checked Or ckB54.Checked) Then
        Return ErrSel(ckB49, 2, fmQuadroA.Text, "indicare la dichiarazione IVA presentata o le operazioni che formano il plafond")
      End If
      ' The intermediary's fiscal code and commitment date are required only when opA4_1 is
      ' selected.
      If opA4_1.Checked Then
        If Not CampoOk(edB52, 2, LabelB52.Text, True, AddressOf IsCf) Then Return False
        If Not CampoOk(edB56, 2, LabelB56.Text, True, AddressOf IsData) Then Return False
      End If
      ' With e-mail sending on, the first address is required and the second is optional. Both
      ' must contain "@" past the first character.
      If ckInviaEmail.Checked Then
        If Not CampoOk(edEmail1, 2, Label44.Text, True, AddressOf IsEmail) Then Return False
        If Not CampoOk(edEmail2, 2, Label45.Text, False, AddressOf IsEmail) Then Return False
      End If
      Return True
    Catch excp As Exception
      ' The error is reported, and returning False makes the caller treat the data as not valid.
      GestError(excp, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
      Return False
    End Try
  End Function

  ' A required field must not be blank; a filled one must pass fnCheck (when given).
  Public Overridable Function CampoOk(ByVal ctl As Control, ByVal nTab As Integer, ByVal strCampo As String, ByVal bObbligatorio As Boolean, ByVal fnCheck As Func(Of String, Boolean)) As Boolean
    ' Only the trimmed value is tested, so a field of spaces counts as blank. For example, "  MI "
    ' is passed to fnCheck as "MI" and passes IsProvincia.
    Dim strVal As String = ctl.Text.Trim
    If strVal = "" Then
      If bObbligatorio Then Return ErrSel(ctl, nTab, strCampo, "campo obbligatorio")
      Return True
    End If
    ' With fnCheck Nothing, any non-blank text is accepted.
    If fnCheck IsNot Nothing AndAlso Not fnCheck(strVal) Then Return ErrSel(ctl, nTab, strCampo, "valore NON corretto")
    Return True
  End Function

  ''' <summary>
  ''' Always returns False, so callers can write "Return ErrSel(...)" and report and fail in one
  ''' step.
  ''' </summary>
  Public Overridable Function ErrSel(ByVal ctl As Control, ByVal nTab As Integer, ByVal strCampo As String, ByVal strMotivo As String) As Boolean
    oApp.MsgBoxErr(oApp.Tr(Me, 130600000000000001, "ATTENZIONE" & vbCrLf & "'" & strCampo.Trim & "', indicato nel tab '" & Mid(tsDati.TabPages(nTab).Text, 4) & "':" & vbCrLf & strMotivo & "."))
    ' The tab is selected before Focus, so the control that receives focus is on the page being
    ' shown.
    tsDati.SelectedTabPageIndex = nTab
    ctl.Focus()
    Return False
  End Function

  ''' <summary>
  ''' Used for edB2, edB41 and edB52. The mode number is passed to CheckCfpi unchanged.
  ''' </summary>
  Private Function IsCf(ByVal s As String) As Boolean
    Return oApp.CheckCfpi(3, s)
  End Function
  ''' <summary>
  ''' Used for edB27 and edB20.
  ''' </summary>
  Private Function IsPiva(ByVal s As String) As Boolean
    Return oApp.CheckCfpi(2, s)
  End Function
  Private Function IsNumero(ByVal s As String) As Boolean
    ' All returns True on an empty string. No caller passes one, because CampoOk and ValidaCampo
    ' skip blank values first.
    Return s.All(AddressOf Char.IsDigit)
  End Function
  Private Function IsProvincia(ByVal s As String) As Boolean
    ' Exactly two letters: "MI" passes, "M1" and "MIL" fail. Case is not tested, and ValidaCampo
    ' upper-cases the text anyway.
    Return s.Length = 2 AndAlso s.All(AddressOf Char.IsLetter)
  End Function
  Private Function IsData(ByVal s As String) As Boolean
    ' VB's IsDate parses with the current culture, so the accepted formats follow the machine's
    ' regional settings.
    Return IsDate(s)
  End Function
  Private Function IsEmail(ByVal s As String) As Boolean
    ' Only requires an "@" after the first character: "a@" passes and "@b.it" fails.
    Return s.IndexOf("@"c) > 0
  End Function

  '*--------------------------------------------------------------------------------*
  ' Upper-cases the field and, with fnCheck, checks it as edB27/edB2 do: a wrong value is
  ' reported and replaced by the previous one.
  Public Overridable Sub ValidaCampo(ByVal ed As NTSTextBoxStr, ByVal nTab As Integer, ByVal strCampo As String, ByVal fnCheck As Func(Of String, Boolean))
    Try
      ' FRMDIGETE_Load keeps bOnLoading True while it fills fields, so restored values are neither
      ' upper-cased nor reported.
      If bOnLoading Then Exit Sub
      ' Every field handled here is upper-cased, including ones with no check, such as edB32 and
      ' the e-mail field edB31.
      ed.Text = ed.Text.ToUpper
      ' Blank is accepted here. Whether a field is required is decided only in CheckSelection.
      If fnCheck Is Nothing OrElse ed.Text.Trim = "" OrElse fnCheck(ed.Text.Trim) Then Exit Sub
      oApp.MsgBoxInfo(oApp.Tr(Me, 130600000000000002, "ATTENZIONE" & vbCrLf & "Il valore inserito in '" & strCampo & "'," & vbCrLf & "indicato nel tab '" & Mid(tsDati.TabPages(nTab).Text, 4) & "'," & vbCrLf & "NON è corretto."))
      ' The previous value is restored, or blank when there was none, so a wrong value never stays
      ' in the field.
      If Not IsNothing(ed.OldEditValue) Then
        ed.Text = ed.OldEditValue.ToString
      Else
        ed.Text = ""
      End If
      ' Focus is not pulled back when the user has already moved to another tab.
      If tsDati.SelectedTabPageIndex = nTab Then ed.Focus()
    Catch excp As Exception
      ' Exceptions are reported and swallowed, so leaving the field is never blocked.
      GestError(excp, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  ''' <summary>
  ''' nTab must be the index of the tab that holds the field. It names the tab in the message and
  ''' decides whether focus returns.
  ''' </summary>
  Public Overridable Sub edB20_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edB20.Validated
    ValidaCampo(edB20, 1, lbB20.Text, AddressOf IsPiva)
  End Sub
  Public Overridable Sub edB29_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edB29.Validated
    ValidaCampo(edB29, 0, LabelB29.Text, AddressOf IsNumero)
  End Sub
  Public Overridable Sub edB31_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edB31.Validated
    ValidaCampo(edB31, 0, LabelB31.Text, AddressOf IsEmail)
  End Sub
  Public Overridable Sub edB32_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edB32.Validated
    ValidaCampo(edB32, 0, "Cognome", Nothing)
  End Sub
  Public Overridable Sub edB33_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edB33.Validated
    ValidaCampo(edB33, 0, "Nome", Nothing)
  End Sub
  Public Overridable Sub edB36_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edB36.Validated
    ValidaCampo(edB36, 0, LabelB36.Text, Nothing)
  End Sub
  Public Overridable Sub edB37_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edB37.Validated
    ValidaCampo(edB37, 0, LabelB37.Text, AddressOf IsProvincia)
  End Sub
  Public Overridable Sub edB38_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edB38.Validated
    ValidaCampo(edB38, 0, LabelB38.Text, Nothing)
  End Sub
  Public Overridable Sub edB41_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edB41.Validated
    ValidaCampo(edB41, 1, LabelB41.Text, AddressOf IsCf)
  End Sub
  Public Overridable Sub edB45_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edB45.Validated
    ValidaCampo(edB45, 1, LabelB45.Text, Nothing)
  End Sub
  Public Overridable Sub edB46_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edB46.Validated
    ValidaCampo(edB46, 1, LabelB46.Text, Nothing)
  End Sub
  Public Overridable Sub edB49_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edB49.Validated
    ValidaCampo(edB49, 1, LabelB49.Text, Nothing)
  End Sub
  Public Overridable Sub edB50_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edB50.Validated
    ValidaCampo(edB50, 1, LabelB50.Text, AddressOf IsProvincia)
  End Sub
  Public Overridable Sub edB52_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edB52.Validated
    ValidaCampo(edB52, 2, LabelB52.Text, AddressOf IsCf)
  End Sub

  '*--------------------------------------------------------------------------------*
  ' With the annual VAT return filed, the operations that formed the plafond (B50-B53) are not given.
  Public Overridable Sub ckB49_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckB49.CheckedChanged
    Try
      ' ckB54 is left out, so it can be combined with B49.
      For Each ck As NTSCheckBox In New NTSCheckBox() {ckB50, ckB51, ckB52, ckB53}
        ' Checking B49 clears B50-B53 before disabling them. Unchecking B49 only re-enables them
        ' and does not restore their earlier state.
        If ckB49.Checked Then ck.Checked = False
        ck.Enabled = Not ckB49.Checked
      Next
    Catch excp As Exception
      GestError(excp, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  ' The e-mail addresses are used only when the file is sent by e-mail.
  Public Overridable Sub ckInviaEmail_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckInviaEmail.CheckedChanged
    Try
      ' Disabling does not clear the addresses. CheckSelection ignores them while ckInviaEmail is
      ' unchecked.
      For Each ctl As Control In New Control() {Label44, edEmail1, Label45, edEmail2}
        ctl.Enabled = ckInviaEmail.Checked
      Next
    Catch excp As Exception
      GestError(excp, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  ' The data of tab 2 (subject sending the declaration, when different) are used only when selected.
  Public Overridable Sub ckSelTab_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckSelTab.CheckedChanged
    Try
      ' Only direct children of fmFrame4 are toggled here. The two opB47 options are set
      ' separately below.
      For Each ctl As Control In fmFrame4.Controls
        ctl.Enabled = ckSelTab.Checked
      Next
      opB47_0.Enabled = ckSelTab.Checked
      opB47_1.Enabled = ckSelTab.Checked
    Catch excp As Exception
      GestError(excp, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

End Class
