''' <summary>
''' Lets the user choose a division, department and family from three cascading combo boxes, where
''' each list is loaded by CargaDivisiones, CargaDepartamentos or CargaFamilias from the choices
''' above it. On load, non-blank TxtDivision, TxtDepto and TxtFamilia texts preselect matching
''' values. Accept copies each selected value and display text into the Glb_ globals, cancel blanks
''' them, and both close the form.
''' </summary>
Public Class frmSelEst

    ''' <summary>
    ''' Division value the department list was last loaded for, compared on leaving CmbDivision so
    ''' an unchanged division keeps the current department and family.
    ''' </summary>
    Private mDivisionCargada As Object

    Private Sub frmSelEst_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CargaDivisiones(CmbDivision, False)
        If CmbDivision.Items.Count >= 1 Then
            If Trim(TxtDivision.Text) = "" Then
                CmbDivision.SelectedIndex = 0
            Else
                Me.CmbDivision.SelectedValue = Trim(TxtDivision.Text)
            End If
            CargaDepartamentos(CmbDepartamento, CmbDivision.SelectedValue, False)
            mDivisionCargada = CmbDivision.SelectedValue
        End If
        If Trim(TxtDepto.Text) = "" Then
            CmbDepartamento.SelectedIndex = -1
        Else
            Me.CmbDepartamento.SelectedValue = Trim(TxtDepto.Text)
        End If
        ' Families load only when departments exist; the department passed may be Nothing if
        ' TxtDepto was blank.
        If CmbDepartamento.Items.Count >= 1 Then
            CargaFamilias(CmbFamilia, CmbDivision.SelectedValue, CmbDepartamento.SelectedValue, False)
        End If
        If Trim(TxtFamilia.Text) = "" Then
            CmbFamilia.SelectedIndex = -1
        Else
            Me.CmbFamilia.SelectedValue = Trim(TxtFamilia.Text)
        End If
    End Sub
    Private Sub CmbDivision_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbDivision.LostFocus
        ' Object.Equals also matches when both values are Nothing, so leaving the combo with no
        ' division changes nothing.
        If Object.Equals(CmbDivision.SelectedValue, mDivisionCargada) Then Exit Sub
        If Me.CmbDivision.Items.Count >= 1 Then
            CargaDepartamentos(CmbDepartamento, CmbDivision.SelectedValue, False)
        End If
        mDivisionCargada = CmbDivision.SelectedValue
        ' A new division clears the department and then the family, so no stale lower choice
        ' remains.
        Me.CmbDepartamento.SelectedIndex = -1
        If Me.CmbDepartamento.Items.Count >= 1 Then
            CargaFamilias(CmbFamilia, CmbDivision.SelectedValue, CmbDepartamento.SelectedValue, False)
        End If
        Me.CmbFamilia.SelectedIndex = -1
    End Sub
    Private Sub CmbDepartamento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbDepartamento.LostFocus
        ' Runs on every exit from the department combo, even an unchanged one, so the family pick
        ' is always cleared.
        CargaFamilias(CmbFamilia, CmbDivision.SelectedValue, CmbDepartamento.SelectedValue, False)
        Me.CmbFamilia.SelectedIndex = -1
    End Sub
    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click

        ' SelectedValue is Nothing when no item is selected, while Text holds the shown name.
        Glb_DivisionArt = Me.CmbDivision.SelectedValue
        Glb_NomDivisionArt = Me.CmbDivision.Text

        Glb_DeptoArt = Me.CmbDepartamento.SelectedValue
        Glb_NomDeptoArt = Me.CmbDepartamento.Text

        Glb_FamiliaArt = Me.CmbFamilia.SelectedValue
        Glb_NomFamiliaArt = Me.CmbFamilia.Text

        Me.Close()

    End Sub

    Private Sub CmdCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancela.Click

        ' All six globals become empty strings, so no earlier selection is left behind.
        Glb_DivisionArt = ""
        Glb_DeptoArt = ""
        Glb_FamiliaArt = ""
        Glb_NomDivisionArt = ""
        Glb_NomDeptoArt = ""
        Glb_NomFamiliaArt = ""

        Me.Close()

    End Sub

    Private Sub CmbDivision_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbDivision.SelectedIndexChanged

    End Sub

    Private Sub CmbDepartamento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbDepartamento.SelectedIndexChanged

    End Sub
End Class
