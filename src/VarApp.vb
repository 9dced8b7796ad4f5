Namespace VarApp
    ''' <summary>
    ''' The application's own particulars for the splash, the reports and the logs: the assembly's own
    ''' company and product names and the program version, a blank logo and no splash picture.
    ''' </summary>
    Public Class Applicazione
        Public nome_produttore As String = My.Application.Info.CompanyName
        Public nome_applicazione As String = My.Application.Info.ProductName
        Public LogoProd As New PictureBox
        Public BackgroundImage As Image

        Public Sub New()
            LogoProd.Image = New Bitmap(120, 40)
        End Sub

        ' A property, since M3EXP_core creates this class before it sets the version.
        Public ReadOnly Property versione() As String
            Get
                Return MainVersionX
            End Get
        End Property
    End Class
End Namespace
