' Stands in for the maker's month calendar CRCldar80.CRCalendar: shows one month, the current day
' (Dia/Mes/Ano, or Data as dd/mm/yyyy) and a colour a day (MarcaCor); clicking a day, or changing
' Dia, Mes or Ano, raises Change.
Imports System.ComponentModel

Namespace CRCldar80

    Public Class CRCalendar
        Inherits UserControl
        Implements ISupportInitialize

        Public Event Change()
        Public Event TrapErro(ByVal CodErro As Integer, ByVal Descricao As String)

        Private mData As Date = Today
        Private ReadOnly mCor(31) As Integer
        Private Shared ReadOnly Semana As String() = {"D", "S", "T", "Q", "Q", "S", "S"}

        Public Property AutoRedraw As Boolean

        Public Sub New()
            DoubleBuffered = True
            Size = New Size(220, 160)
            LimpaCores()
        End Sub

        Private Sub LimpaCores()
            For i As Integer = 0 To 31
                mCor(i) = ColorTranslator.ToOle(Color.White)
            Next
        End Sub

        Public Property Dia As Short
            Get
                Return CShort(mData.Day)
            End Get
            Set(ByVal value As Short)
                MudaData(Ano, Mes, value)
            End Set
        End Property

        Public Property Mes As Short
            Get
                Return CShort(mData.Month)
            End Get
            Set(ByVal value As Short)
                MudaData(Ano, value, Dia)
            End Set
        End Property

        Public Property Ano As Short
            Get
                Return CShort(mData.Year)
            End Get
            Set(ByVal value As Short)
                MudaData(value, Mes, Dia)
            End Set
        End Property

        Public ReadOnly Property DiasNoMes As Short
            Get
                Return CShort(Date.DaysInMonth(mData.Year, mData.Month))
            End Get
        End Property

        ' The day shown, as dd/mm/yyyy.
        Public Property Data As String
            Get
                Return mData.ToString("dd'/'MM'/'yyyy")
            End Get
            Set(ByVal value As String)
                Dim d As Date
                If Date.TryParseExact(value, "dd'/'MM'/'yyyy", Nothing, Globalization.DateTimeStyles.None, d) OrElse Date.TryParse(value, d) Then
                    Fixa(d)
                Else
                    RaiseEvent TrapErro(13, "Data inválida: " & value)
                End If
            End Set
        End Property

        ' Colour (OLE) of a day of the month shown.
        Public Property MarcaCor(ByVal iDia As Integer) As Integer
            Get
                Return mCor(iDia)
            End Get
            Set(ByVal value As Integer)
                mCor(iDia) = value
            End Set
        End Property

        ' A day past the month's end becomes the month's last day.
        Private Sub MudaData(ByVal iAno As Integer, ByVal iMes As Integer, ByVal iDia As Integer)
            If iMes < 1 OrElse iMes > 12 OrElse iAno < 1 Then
                RaiseEvent TrapErro(13, "Data inválida")
                Exit Sub
            End If
            Fixa(New Date(iAno, iMes, Math.Max(1, Math.Min(iDia, Date.DaysInMonth(iAno, iMes)))))
            If Not mIniciando Then RaiseEvent Change()
        End Sub

        Private Sub Fixa(ByVal d As Date)
            If d.Month <> mData.Month OrElse d.Year <> mData.Year Then LimpaCores()
            mData = d
            Invalidate()
        End Sub

        Private ReadOnly Property Celula As Size
            Get
                Return New Size(Math.Max(1, ClientSize.Width \ 7), Math.Max(1, ClientSize.Height \ 7))
            End Get
        End Property

        Private ReadOnly Property Primeira As Integer
            Get
                Return CInt(New Date(mData.Year, mData.Month, 1).DayOfWeek)
            End Get
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim c As Size = Celula
            Dim g As Graphics = e.Graphics
            Dim fmt As TextFormatFlags = TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter
            For i As Integer = 0 To 6
                TextRenderer.DrawText(g, Semana(i), Font, New Rectangle(i * c.Width, 0, c.Width, c.Height), Color.Navy, fmt)
            Next
            For d As Integer = 1 To DiasNoMes
                Dim p As Integer = Primeira + d - 1
                Dim r As New Rectangle((p Mod 7) * c.Width, (p \ 7 + 1) * c.Height, c.Width - 1, c.Height - 1)
                Using b As New SolidBrush(ColorTranslator.FromOle(mCor(d)))
                    g.FillRectangle(b, r)
                End Using
                g.DrawRectangle(If(d = mData.Day, Pens.Red, Pens.Silver), r)
                TextRenderer.DrawText(g, CStr(d), Font, r, ForeColor, fmt)
            Next
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim c As Size = Celula
            Dim d As Integer = (e.Y \ c.Height - 1) * 7 + e.X \ c.Width - Primeira + 1
            If e.Y >= c.Height AndAlso d >= 1 AndAlso d <= DiasNoMes Then Dia = CShort(d)
        End Sub

        ' While the form's designer sets Dia, Mes and Ano, no Change is raised.
        Private mIniciando As Boolean

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mIniciando = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mIniciando = False
        End Sub
    End Class

End Namespace
