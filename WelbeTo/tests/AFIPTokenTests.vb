Imports System.IO
Imports WelbeTo

''' <summary>
''' The AFIP token screen as Main's btnToken opens it, and the AFIP login dialog, against the backend
''' stand-in.
''' </summary>
Public Class AFIPTokenTests

    <Fact>
    Public Sub TokensAreRegisteredAndListedAndALoginIsSent()
        Prepare("{}")
        Dim file As String = Path.GetTempFileName()
        IO.File.WriteAllBytes(file, {1, 2, 3, 4})
        Using form As New AFIPToken()
            Assert.Empty(Driving(Sub() form.Show()))
            Assert.Empty(form.lvSesiones.Items)
            form.txtCUIT.Text = "20111111112"

            form.txtArchivo.Text = file
            form.txtTokensFisicos.Text = "111111" & vbCrLf & vbCrLf & "222222"
            Assert.Empty(Driving(Sub()
                                     form.btnRegistrarVirtual.PerformClick()
                                     form.btnRegistrarFisicos.PerformClick()
                                 End Sub))
            Assert.Equal(String.Format(MensajesUI.TokenVirtualRegistrado, 4), form.lblVirtualEstado.Text)
            Assert.Equal(String.Format(MensajesUI.TokensFisicosCantidad, 2), form.lblCantidad.Text)

            ' A physical token is taken once for the login.
            form.btnTokenFisico.PerformClick()
            Assert.Equal("111111", form.txtToken.Text)
            Assert.Equal(String.Format(MensajesUI.TokensFisicosCantidad, 1), form.lblCantidad.Text)

            form.txtCLV.Text = "clave1"
            form.cboSesion.SelectedIndex = 1
            Assert.Empty(Driving(Sub() form.btnLogin.PerformClick()))
            Dim session = form.lvSesiones.Items.Cast(Of ListViewItem)().Single()
            Assert.Equal({"20111111112", "Actualizaciones"}, {session.Text, session.SubItems(1).Text})
            Assert.Matches("""Clave"": *""clave1""", Kept())
        End Using
    End Sub

    <Fact>
    Public Sub WrongCuitRepeatedTokenOrMissingFieldsAreRefusedBeforeSending()
        Prepare("{}")
        Using form As New AFIPToken()
            Driving(Sub() form.Show())
            form.txtCUIT.Text = "2011"
            Assert.Equal({String.Format(MensajesUI.ErrorFantasiaInvalida, "2011")}, Driving(Sub() form.btnConsultar.PerformClick()))
            form.txtCUIT.Text = "20111111112"
            form.txtTokensFisicos.Text = "1" & vbCrLf & "1"
            Assert.Equal({String.Format(token_validador_duplicado, "1")}, Driving(Sub() form.btnRegistrarFisicos.PerformClick()))
            Assert.Equal({MensajesUI.ErrorTokenEmpty}, Driving(Sub() form.btnLogin.PerformClick()))
            form.txtToken.Text = "9"
            Assert.Equal({MensajesUI.ErrorRolEmpty}, Driving(Sub() form.btnLogin.PerformClick()))
            Assert.Equal({String.Format(MensajesUI.ErrorSinTokensFisicos, "20111111112")}, Driving(Sub() form.btnTokenFisico.PerformClick()))
        End Using
        Assert.DoesNotContain("Token/RegistrarTokenFisico", Kept())
    End Sub

    <Fact>
    Public Sub LoginReturnsWhatWasTypedOrTheSessionChosenAndRefusesAnEmptyToken()
        Using login As New AFIPLogin()
            Dim result As DialogResult
            Dim messages = Driving(Sub() result = login.ShowDialog(),
                                   Sub(f) f.BeginInvoke(Sub()
                                                            login.txtCUIT.Text = "20111111112"
                                                            login.btnLogin.PerformClick()
                                                            login.txtToken.Text = "123456"
                                                            login.txtCLV.Text = "clave1"
                                                            login.btnLogin.PerformClick()
                                                        End Sub))
            Assert.Equal({MensajesUI.ErrorTokenEmpty}, messages)
            Assert.Equal(DialogResult.OK, result)
            Assert.Equal({"20111111112", "clave1", "123456"}, {login.User, login.Clave, login.Token})
        End Using

        Using login As New AFIPLogin()
            Driving(Sub() login.ShowDialog({"20222222223"}, True),
                    Sub(f) f.BeginInvoke(Sub()
                                             Assert.False(login.txtCUIT.Visible)
                                             login.cboRol.SelectedIndex = 0
                                             login.btnLogin.PerformClick()
                                         End Sub))
            Assert.Equal({"20222222223", "Consultas", ""}, {login.User, login.Rol, login.Clave})
        End Using
    End Sub

    <Fact>
    Public Sub NewIdChosenBesideTheSavedOnesNeedsAToken()
        Using login As New AFIPLogin()
            Dim messages = Driving(Sub() login.ShowDialog({"20222222223"}),
                                   Sub(f) f.BeginInvoke(Sub()
                                                            login.cboCuit.SelectedIndex = 0
                                                            login.txtCUIT.Text = "20111111112"
                                                            login.btnLogin.PerformClick()
                                                            login.btnExit.PerformClick()
                                                        End Sub))
            Assert.Equal({MensajesUI.ErrorTokenEmpty}, messages)
            Assert.Null(login.User)
        End Using
    End Sub

End Class
