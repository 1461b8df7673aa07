Public Class Bar

    ''' <summary>
    '''     Pinta un degradado a la izquierda de la celda y lo deja listo para que continue pintando manualmente
    ''' </summary>
    ''' <param name="oColor">Color de pintado en el degradado</param>
    ''' <param name="e">Evento de pintado de la celda</param>
    Public Shared Sub PintaDegradado(oColor As Color, e As DataGridViewCellPaintingEventArgs)
        ' Passing -1 means "no percentage": the whole cell gets the gradient, with no frame.
        PintaDegradado(oColor, e, -1)
    End Sub

    ''' <summary>
    '''     Pinta un degradado a la izquierda de la celda y lo deja listo para que continue pintando manualmente
    ''' </summary>
    ''' <param name="oColor">Color de pintado en el degradado</param>
    ''' <param name="e">Evento de pintado de la celda</param>
    Public Shared Sub PintaDegradado(oColor As Color, e As DataGridViewCellPaintingEventArgs, iPorcentaje As Integer)
        Dim aColores() As Color = {oColor}
        Dim aPorcentajes() As Integer = {iPorcentaje}

        ' An empty array, rather than {-1}, is what makes the private overload skip the frame and
        ' fill the full cell.
        If iPorcentaje = -1 Then
            Dim empty(-1) As Integer
            PintaDegradado(aColores, e, empty)
        Else
            PintaDegradado(aColores, e, aPorcentajes)
        End If
    End Sub

    Public Shared Sub PintaDegradado(oColor As Color, e As DataGridViewCellPaintingEventArgs, iPorcentaje As Integer, iObjetivo As Integer, oColorObjetivo As Color)
        ' A value of 0 would skip creating the fill brushes, so it is raised to 1 to keep the
        ' white bar area painted.
        If iPorcentaje = 0 Then iPorcentaje = 1
        Dim aColores() As Color = {oColor, oColorObjetivo}
        Dim aPorcentajes() As Integer = {iPorcentaje, iObjetivo}

        PintaDegradado(aColores, e, aPorcentajes)
    End Sub

    ''' <summary>
    '''     Pinta un degradado a la izquierda de la celda y lo deja listo para que continue pintando manualmente
    ''' </summary>
    ''' <param name="aColores">Array de colores. El primer color es el de llenado hasta el % del porcentaje. </param>
    ''' <param name="e">Celda que se está pintando.</param>
    ''' <param name="aPorcentajes">Array de porcentajes entre 0 y 100.</param>
    Private Shared Sub PintaDegradado(aColores() As Color, e As DataGridViewCellPaintingEventArgs, aPorcentajes() As Integer)
        Dim oPincelBlanco As Drawing2D.LinearGradientBrush = Nothing
        Dim oPincel As Drawing2D.LinearGradientBrush = Nothing
        Dim oPincelObjetivo As Drawing2D.LinearGradientBrush = Nothing
        Dim oColor As Color = aColores(0)
        Dim orec As Rectangle

        Try
            ' Same size as the cell but shifted one pixel up and left.
            orec = New Rectangle(e.CellBounds.X - 1, e.CellBounds.Y - 1, e.CellBounds.Width, e.CellBounds.Height)

            Dim oRecGradienteBlanco As Rectangle
            Dim oRecGradiente As Rectangle
            Dim oRecRellenar As Rectangle
            Dim oRecObjetivo As Rectangle
            Dim oRecRellenarBorde As Rectangle

            ' Values above 100 are capped so the fill never passes the frame; negative values are
            ' left as they are.
            For i As Integer = 0 To aPorcentajes.Length - 1
                If aPorcentajes(i) > 100 Then aPorcentajes(i) = 100
            Next

            Dim oPenPorcentaje As Rectangle = Nothing
            Dim iPorcentaje As Integer = 0
            Dim bHayPorcentaje As Boolean = False
            ' A frame is drawn whenever a percentage is given, even 0 or negative; the fill is
            ' painted only when it is above 0.
            If aPorcentajes.Length > 0 Then
                bHayPorcentaje = True
                iPorcentaje = aPorcentajes(0)

                If iPorcentaje > 0 Then
                    'obtiene en oRecRellenarBorde el rectanble que representa el % al que se llegará
                    oRecRellenarBorde = New Rectangle(
                        orec.X + 4,
                        orec.Y + 4,
                        (orec.Width - 7) * iPorcentaje * 0.01 + 0.49,
                        (orec.Height - 8) / 2)

                    If oRecRellenarBorde.Width > orec.Width - 7 Then oRecRellenarBorde.Width = orec.Width - 7

                    'obtiene en oRecGradiente el rectangulo que será gradiente
                    oRecGradiente = New Rectangle(
                        orec.X + 4,
                        oRecRellenarBorde.Bottom - 1,
                        oRecRellenarBorde.Width,
                        orec.Height - 6 - oRecRellenarBorde.Height)

                    'obtiene en oRecRellenar el area que quedará totalmente rellenada
                    oRecRellenar = New Rectangle(
                        orec.X + 4,
                        orec.Y + 4,
                        orec.Width - 7,
                        orec.Height - 7)

                    ' The top band fades from white to the colour and the lower band fades the
                    ' colour out, which gives the bar a glossy look.
                    oPincelBlanco = New Drawing2D.LinearGradientBrush(oRecRellenarBorde, Color.White, Color.FromArgb(180, oColor), Drawing2D.LinearGradientMode.Vertical)
                    oPincel = New Drawing2D.LinearGradientBrush(oRecGradiente, oColor, Color.FromArgb(70, oColor), Drawing2D.LinearGradientMode.Vertical)
                End If

                If aPorcentajes.Length > 1 Then
                    Dim iObjetivo As Integer = aPorcentajes(1)
                    ' Example: with inner width 100 and target 80, the marker ends 80 pixels in
                    ' and fades in over the 20 pixels before it, clipped at the inner left edge.
                    Dim x As Integer = orec.X + 4 + Math.Round((orec.Width - 7) * iObjetivo * 0.01 + 0.49)
                    Dim aux As Integer = x - 20
                    If aux < orec.X + 4 Then aux = orec.X + 4

                    oRecObjetivo = New Rectangle(aux, orec.Y + 2, x - aux, orec.Height - 4)
                    oPincelObjetivo = New Drawing2D.LinearGradientBrush(oRecObjetivo, Color.FromArgb(0, aColores(1)), aColores(1), Drawing2D.LinearGradientMode.Horizontal)
                End If

                ' The frame sits one pixel outside the fill area.
                oPenPorcentaje = New Rectangle(orec.X + 3, orec.Y + 3, orec.Width - 6, orec.Height - 6)
            Else
                oRecRellenarBorde = New Rectangle(
                    orec.X + 1,
                    orec.Y + 1,
                    orec.Width - 1,
                    Math.Round(orec.Height / 2))

                'obtiene en oRecGradiente el rectangulo que será gradiente
                oRecGradiente = New Rectangle(
                    orec.X + 1,
                    oRecRellenarBorde.Bottom - 1,
                    orec.Width - 1,
                    orec.Height - oRecRellenarBorde.Height)

                'obtiene en oRecRellenar el area que quedará totalmente rellenada
                oRecRellenar = New Rectangle(
                    orec.X + 1,
                    orec.Y + 1,
                    orec.Width - 1,
                    orec.Height)

                oPincelBlanco = New Drawing2D.LinearGradientBrush(oRecRellenarBorde, Color.White, Color.FromArgb(180, oColor), Drawing2D.LinearGradientMode.Vertical)
                oPincel = New Drawing2D.LinearGradientBrush(oRecGradiente, oColor, Color.FromArgb(70, oColor), Drawing2D.LinearGradientMode.Vertical)
            End If

            ' Drawing order matters: background, frame, white base, bands, target, then content
            ' and border on top.
            e.PaintBackground(e.CellBounds, True)
            If bHayPorcentaje Then
                e.Graphics.DrawRectangle(Pens.DimGray, oPenPorcentaje)
            End If

            If oPincelBlanco IsNot Nothing Then
                e.Graphics.FillRectangle(Brushes.White, oRecRellenar)
                e.Graphics.FillRectangle(oPincelBlanco, oRecRellenarBorde)
                e.Graphics.FillRectangle(oPincel, oRecGradiente)
            End If

            If oPincelObjetivo IsNot Nothing Then
                e.Graphics.FillRectangle(oPincelObjetivo, oRecObjetivo)
            End If
            e.PaintContent(orec)
            e.Paint(orec, DataGridViewPaintParts.Border)

            e.Handled = True
        Catch ex As Exception
            Debug.Print(ex.Message)
        Finally
            If oPincel IsNot Nothing Then
                oPincel.Dispose()
                oPincel = Nothing
            End If

            If oPincelObjetivo IsNot Nothing Then
                oPincelObjetivo.Dispose()
                oPincelObjetivo = Nothing
            End If

            If oPincelBlanco IsNot Nothing Then
                oPincelBlanco.Dispose()
                oPincelBlanco = Nothing
            End If
        End Try

    End Sub

End Class
