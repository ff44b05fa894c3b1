' Shows one item as a card with a picture looked up by bkid, a name and a price line. disp_pic
' asks Class_SP for the picture address; an http address is downloaded directly, otherwise a
' cached copy under LOA_Str_IMGlist_Down_local_save_path is loaded, fetched through UC_imglist1
' when absent. Clicking the picture or any change to the name or price text raises Event_Click.
Option Compare Text
Imports System.Drawing.Imaging
Imports WindowsApplication1.http_fileupload

Public Class uc_userfind

    Public Event Event_Click()
    Public Sub Work() Handles Me.Event_Click
    End Sub
    Private bkid As Int64 = 0


    Public Property DOCBkid As System.Int64
        Get
            Return bkid
        End Get
        Set(ByVal value As System.Int64)
            bkid = value
        End Set
    End Property
    Dim picfn As String = ""
    Dim SP As New Class_SP
    Public Sub disp_pic()
        picfn = SP.Get_Sp_picurl(bkid.ToString)
        If picfn.Length > 5 Then

            If picfn.Substring(0, 4).ToUpper = "http".ToUpper Then
                Using resp = System.Net.WebRequest.Create(picfn).GetResponse(), img = Image.FromStream(resp.GetResponseStream())
                    ' Copies into a new Bitmap so the picture stays valid after the response and
                    ' stream are disposed.
                    pic.Image = New Bitmap(img)
                End Using
            Else
                Dim f_down As String = LOA_Str_IMGlist_Down_local_save_path & picfn
                Dim file_arr_fn As String = ""
                If System.IO.File.Exists(f_down) = False Then
                    file_arr_fn = UC_imglist1.file_down(picfn)
                Else
                    file_arr_fn = f_down
                End If

                pic.Load(file_arr_fn)
            End If


        End If
    End Sub

    Dim Txm As String = ""
    Public Property DOCTxm As String
        Get
            Return Txm
        End Get
        Set(ByVal value As String)
            Txm = value
        End Set
    End Property
    Dim Mc As String = ""
    Public Property DocName() As String
        Get
            Return Mc
        End Get
        Set(ByVal value As String)
            Mc = value
            txtmc.Text = Mc
        End Set
    End Property
    Dim Dj As Decimal = 0D
    Dim Lszk As Decimal = 0D
    Dim Zhj As Decimal = 0D
    ''' <summary>
    ''' Either setter recomputes the discounted price, so the order they are set in doesn't matter;
    ''' Dj 50 and Lszk 0.8 give "定价:50.00 折后价:40.00", and until Lszk is set the discounted price
    ''' shows 0.00.
    ''' </summary>
    Public Property DocDj() As Decimal
        Get
            Return Dj
        End Get
        Set(ByVal value As Decimal)
            Dj = value
            Zhj = Dj * Lszk
            Me.txtjg.Text = "定价:" & Dj.ToString("0.00") & " 折后价:" & Zhj.ToString("0.00")
        End Set
    End Property
    Public Property DocLszk() As Decimal
        Get
            Return Lszk
        End Get
        Set(ByVal value As Decimal)
            Lszk = value
            Zhj = Dj * Lszk
            Me.txtjg.Text = "定价:" & Dj.ToString("0.00") & " 折后价:" & Zhj.ToString("0.00")
        End Set
    End Property



    Private Sub pic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic.Click
        RaiseEvent Event_Click()
    End Sub

    ''' <summary>
    ''' Setting DocName or a price property changes this text, so it raises Event_Click as well.
    ''' </summary>
    Private Sub txtmc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtmc.TextChanged
        RaiseEvent Event_Click()
    End Sub

    Private Sub txtjg_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtjg.TextChanged
        RaiseEvent Event_Click()
    End Sub
End Class
