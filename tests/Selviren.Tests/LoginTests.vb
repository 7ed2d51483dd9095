Imports MySql.Data.MySqlClient

' Formlar ve publicitems süreç boyunca ortak: testler sırayla koşar.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Giriş (Login) ve frmMain'in sekme kuralları, 127.0.0.1'deki veritabanına karşı. Test kendi
''' yönetici kaydını (7801) ekler ve sonunda siler.
''' </summary>
Public Class LoginTests
    Implements IDisposable

    Const ConnStr As String = "server=127.0.0.1;user=asistan;port=3306;password=YOUR_DB_PASSWORD"
    Const Temizle As String = "DELETE FROM phonebook.CrmUsers WHERE UserId=7801; DELETE FROM asterisk.users WHERE extension='7801'; " &
                              "DELETE FROM asterisk.sip WHERE id='7801'; DELETE FROM phonebook.Log WHERE LogUser='7801';"

    Sub New()
        Sql(Temizle & "INSERT INTO phonebook.CrmUsers(UserId,Password,IsAdmin,AdminTabs) VALUES(7801,'Parola7801','True','0,10,2');" &
            "INSERT INTO asterisk.users(extension,name) VALUES('7801','Test Yonetici');" &
            "INSERT INTO asterisk.sip(id,keyword,data) VALUES('7801','secret','sip7801');")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Sql(Temizle)
    End Sub

    <Fact>
    Sub DogruParolaIleGirisYapilir()
        Dim mesajlar As New List(Of String)
        Assert.Equal(DialogResult.OK, GirisYap("7801", "Parola7801", mesajlar))
        Assert.Empty(mesajlar)
        Assert.Equal(1, Sql("SELECT COUNT(*) FROM phonebook.Log WHERE LogUser='7801' AND LogTitle='Login'"))
    End Sub

    <Fact>
    Sub YanlisParolaIleGirisReddedilir()
        Dim mesajlar As New List(Of String)
        ' Sonuç None: pencere açık kalır, kullanıcı yeniden dener.
        Assert.Equal(DialogResult.None, GirisYap("7801", "yanlis", mesajlar))
        Assert.Equal({"Kullanıcı adı yada parola hatalı."}, mesajlar)
        Assert.Equal(0, Sql("SELECT COUNT(*) FROM phonebook.Log WHERE LogUser='7801'"))
        ' 9999 de yalnızca veritabanındaki parolasıyla girer; koddaki sabit parola geçmez.
        Assert.Equal(DialogResult.None, GirisYap("9999", "<ADMIN_PASSWORD>", New List(Of String)))
    End Sub

    <Fact>
    Sub AnaFormYalnizcaAdminTabsSekmeleriniGosterir()
        Assert.Equal(DialogResult.OK, GirisYap("7801", "Parola7801", New List(Of String)))
        Dim frm As New frmMain()
        frm.Show()
        Dim sekmeler = CType(frm.Controls.Find("tabMenu", True)(0), DevExpress.XtraTab.XtraTabControl).TabPages
        Dim gorunen = sekmeler.Cast(Of DevExpress.XtraTab.XtraTabPage)().Where(Function(p) p.PageVisible).Select(Function(p) p.Name)
        ' frmMain kapanınca süreci bitirir (Environment.Exit), bu yüzden yalnızca gizlenir.
        frm.Hide()
        Assert.Equal({"Tab0", "Tab10", "Tab2"}, gorunen.ToArray())
    End Sub

    ''' <summary>
    ''' Login formunu açar, adı ve parolayı yazıp Tamam'a basar. Açılan mesaj kutularının metnini
    ''' toplar ve kutuları kapatır.
    ''' </summary>
    Private Function GirisYap(ad As String, parola As String, mesajlar As List(Of String)) As DialogResult
        Using frm As New Login()
            frm.Show()
            frm.Controls.Find("txtName", True)(0).Text = ad
            frm.Controls.Find("txtPassword", True)(0).Text = parola
            Dim kapatici As New Timer With {.Interval = 100}
            AddHandler kapatici.Tick, Sub() MesajKutulariniKapat(frm, mesajlar)
            kapatici.Start()
            CType(frm.Controls.Find("btnOk", True)(0), Button).PerformClick()
            kapatici.Stop()
            Return frm.DialogResult
        End Using
    End Function

    Private Shared Sub MesajKutulariniKapat(login As Form, mesajlar As List(Of String))
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If f IsNot login AndAlso f.Modal Then
                ' Mono'nun MessageBox formu metni msgbox_text alanında tutar.
                Dim alan = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                mesajlar.Add(If(alan Is Nothing, f.Text, CStr(alan.GetValue(f))))
                f.Close()
            End If
        Next
    End Sub

    Private Shared Function Sql(komut As String) As Object
        Using con As New MySqlConnection(ConnStr)
            con.Open()
            Return New MySqlCommand(komut, con).ExecuteScalar()
        End Using
    End Function
End Class
