Namespace My

    Partial Friend NotInheritable Class MySettings

        ' Mono grava em branco as configurações que ainda estão no valor padrão, e a Chave perderia
        ' o "Nao" no primeiro Save. Regravar cada uma antes de salvar leva o valor ao arquivo.
        Private Sub MySettings_SettingsSaving(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each propriedade As System.Configuration.SettingsProperty In Properties
                Me(propriedade.Name) = Me(propriedade.Name)
            Next
        End Sub
    End Class
End Namespace
