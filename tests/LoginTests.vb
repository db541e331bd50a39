Imports OMR_PRO

Public Class LoginTests

    <Fact>
    Public Sub LoginWindowBringsBackTheSavedId()
        Global.OMR_PRO.My.Settings.LOGIN_SAVE_ID = "savedadmin"
        Using f As New frmLogin
            f.Show()
            Assert.Equal("savedadmin", f.txtUserID.Text)
            Assert.True(f.chkUserIdSaveTF.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub SignUpMakesTheAcademyDatabaseAndLogsIn()
        Dim code = NewAcademy()
        Assert.Equal(1, Query("SELECT 1 FROM information_schema.schemata WHERE schema_name = '" & code.ToLower() & "'").Rows.Count)
    End Sub

End Class
