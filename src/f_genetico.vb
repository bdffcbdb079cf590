' Searches for the two moving-average periods of a crossover trading rule on one security's
' closing prices, using a genetic algorithm, and can also score a single chosen pair of periods.
' ricors_Click loads the price series through InitTS, then ElaboraGenetico builds the population
' and runs each generation through sselect, crossover, mutate, report, evaluate2 and elitist. A
' member's fitness is the final capital that EquityLine simulates for its two genes converted to
' Integer periods. Class-level fields are shared by these steps: InitTS must fill v_fo before
' EquityLine runs, and ggmm1 and ggmm2 must be set before each EquityLine call. The genera flag
' marks a run in progress and is cleared by the stop button; a log text builds up in strcontenuto
' and is written to a file when the run ends.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Drawing.Font


Public Class f_genetico
    ''' <summary>
    ''' Read from t_popol. Every population array is dimensioned 0 To POPSIZE, so the extra slot at
    ''' index POPSIZE holds the best member found so far; keep_the_best, elitist, report and
    ''' ElaboraGenetico read and write it there.
    ''' </summary>
    Dim POPSIZE As Integer    ' population size
    Dim MAXGENS As Integer   ' max_gens
    ''' <summary>
    ''' ElaboraGenetico fixes this at 2, so only gene(0) and gene(1) are searched, although each
    ''' gene array has four slots (0 to 3).
    ''' </summary>
    Dim NVARS As Integer   ' no of problem variables
    Dim PXOVER As Single  ' probability of crossover
    Dim PMUTATION As Single  ' probability of mutation
    Dim generation As Integer  ' current generation no
    Dim cur_best As Integer  ' best member of current iteration

    ''' <summary>
    ''' Position state inside EquityLine: 0 before the first entry, 1 after an upward crossing
    ''' opened a long position, 2 after a downward crossing closed it (and opened a short one when
    ''' chkFields0 is checked).
    ''' </summary>
    Dim ultimaoper As Integer

    ''' <summary>
    ''' Log text built up during a run by ricors_Click, ElaboraGenetico, report and stopelab_Click;
    ''' ricors_Click writes it to the log file at the end.
    ''' </summary>
    Dim strcontenuto As String

    ''' <summary>
    ''' Scratch array that StampaPop fills and sorts by fitness; it is allocated alongside
    ''' population and newpopulation.
    ''' </summary>
    Dim v_pop() As genotype
    Dim population() As genotype
    ''' <summary>
    ''' Holding area for the members that sselect picks; they are copied back into population before
    ''' crossover runs.
    ''' </summary>
    Dim newpopulation() As genotype
    ''' <summary>
    ''' genotype is a Structure, but gene, upper and lower are arrays. Assigning one genotype to
    ''' another copies the numbers and shares the arrays. sselect gives each member its own copy of
    ''' the gene array when the selected members are copied back into population.
    ''' </summary>
    Private Structure genotype  ' genotype (GT)
        Dim gene() As Double ' a string of variables
        Dim fitness As Double ' GT's fitness
        Dim upper() As Double ' GT's variables uppber limits
        Dim lower() As Double ' GT's variables lower limits
        Dim rfitness As Double ' GT's relative fitness
        Dim cfitness As Double ' GT's cumulative fitness
    End Structure

    ''' <summary>
    ''' Set from t_ini and t_fin. InitTS then replaces them with the first and last dates actually
    ''' found in the price table.
    ''' </summary>
    Dim dataini, datafin As Object
    ''' <summary>
    ''' capital1 is the starting capital from t_capitale; capital2 is the running and final capital
    ''' computed by EquityLine.
    ''' </summary>
    Dim capital1, capital2 As Single

    Dim basersi, sogliarsi, baseroc, ggmmroc As Integer
    ''' <summary>
    ''' ggmm1 and ggmm2 are the two moving-average periods that EquityLine simulates; ggmmtmp holds
    ''' the larger of the two and ggmmtmpd is the swap temporary in evaluate2.
    ''' </summary>
    Dim ggmm1, ggmm2, ggmmtmp As Integer
    Dim ggmmtmpd As Double
    ''' <summary>
    ''' Number of price rows that InitTS loaded; the per-day arrays hold ngiorni + 1 elements.
    ''' </summary>
    Dim ngiorni As Integer
    Dim dtora As Object
    ''' <summary>
    ''' Set to -1 while a run is active. stopelab_Click sets it back to 0, and both evaluate2 and
    ''' the generation loop test it to stop; the Finally block in ricors_Click also resets it.
    ''' </summary>
    Dim genera As Integer  ' flag per far partire l'elaborazione intensiva
    ''' <summary>
    ''' Set to Today in ricors_Click; it is part of the key of every DatiGenetico row written during
    ''' the run.
    ''' </summary>
    Dim dataorainit As Object
    ''' <summary>
    ''' Run description built in ElaboraGenetico from dates, parameters and capital; it is also part
    ''' of the DatiGenetico key.
    ''' </summary>
    Dim descrelab As String
    ''' <summary>
    ''' v_lb holds the row dates and v_fo the closing prices, both indexed from 0 in date order.
    ''' </summary>
    Dim v_lb() As Object
    Dim v_fo() As Single
    ''' <summary>
    ''' EquityLine stores here the moving average of v_fo with period ggmm2.
    ''' </summary>
    Dim v_rsi() As Single
    Dim v_roc() As Single
    ''' <summary>
    ''' Whatever the name says, EquityLine stores here the moving average of v_fo with period ggmm1.
    ''' </summary>
    Dim v_rocm() As Single  ' Media Mobile del Rate Of Change
    ''' <summary>
    ''' Threshold state for saving results in evaluate2. ricors_Click resets it to 0, so in a new
    ''' run the first positive fitness is stored.
    ''' </summary>
    Dim valmaxfit As Single
    ''' <summary>
    ''' Set to -1 by calc_Click so that EquityLine lists each trade and the summary statistics in
    ''' listr; it is 0 during a genetic run, which keeps the simulation silent.
    ''' </summary>
    Dim calcolosingolo As Integer
    Dim valbar As Single
    ''' <summary>
    ''' Security parameters loaded on form load via ReadParTitolo: name, basket, commissions and the
    ''' EquityLineCumulative mode used by EquityLine.
    ''' </summary>
    Dim ParametriATT As StructParamAT

    ''' <summary>
    ''' genera is -1 during a run, and Not -1 is 0 (False), so the form closes only when no run is
    ''' active; with genera 0, Not 0 is -1 (True).
    ''' </summary>
    Private Sub uscita_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uscita.Click
        If Not genera Then Me.Close()
    End Sub

    ''' <summary>
    ''' Gives every member random starting genes: gene 0 lies between t_parlb4 and t_parub4 and gene
    ''' 1 between t_parlb5 and t_parub5. Both bounds are stored per member, because mutate reads
    ''' them back. newpopulation is zeroed.
    ''' </summary>
    Private Sub initialize()
        Dim j As Integer
        Dim p1, p2 As Double

        For j = 0 To NVARS - 1
            If j = 0 Then
                ' Val reads the leading numeric part of the text and returns 0 for text that is
                ' not numeric, so an empty box gives a bound of 0.
                p1 = Val(Me.t_parlb4.Text)
                p2 = Val(Me.t_parub4.Text)
            Else
                p1 = Val(Me.t_parlb5.Text)
                p2 = Val(Me.t_parub5.Text)
            End If
            For i As Integer = 0 To POPSIZE - 1
                newpopulation(i).fitness = 0
                newpopulation(i).rfitness = 0
                newpopulation(i).cfitness = 0
                newpopulation(i).gene(j) = 0.0
                newpopulation(i).lower(j) = 0.0
                newpopulation(i).upper(j) = 0.0

                population(i).fitness = 0
                population(i).rfitness = 0
                population(i).cfitness = 0
                population(i).lower(j) = p1
                population(i).upper(j) = p2

                population(i).gene(j) = randval(population(i).lower(j), population(i).upper(j))
            Next i
        Next j

        ' The best slot's fitness starts at 0, so keep_the_best's first comparison only accepts
        ' members whose fitness is above 0.
        population(POPSIZE).fitness = 0
        population(POPSIZE).rfitness = 0
        population(POPSIZE).cfitness = 0
        newpopulation(POPSIZE).fitness = 0
        newpopulation(POPSIZE).rfitness = 0
        newpopulation(POPSIZE).cfitness = 0
    End Sub

    ''' <summary>
    ''' Rnd returns a value in [0, 1), so the result lies in [low, high); for example low 5, high 20
    ''' and Rnd 0.4 give 0.4 * 15 + 5 = 11.
    ''' </summary>
    Private Function randval(ByVal low As Double, ByVal high As Double) As Double
        Dim t As Double

        t = CDbl(Rnd() * (high - low) + low)
        Return (t)
    End Function

    ''' <summary>
    ''' Test fitness that adds up the genes. They are shifted into x(1)..x(NVARS), and the unfilled
    ''' slots of x stay 0, so with NVARS 2 the result is gene(0) + gene(1).
    ''' </summary>
    Private Sub evaluate()
        Dim mem, i As Integer
        Dim x(4) As Double

        For mem = 0 To POPSIZE - 1
            For i = 0 To NVARS - 1
                x(i + 1) = population(mem).gene(i)
            Next
            population(mem).fitness = x(1) + x(2) + x(3) + x(4)
        Next mem
    End Sub

    ''' <summary>
    ''' Real fitness step. For each member it orders the two genes, converts them to Integer periods
    ''' in ggmm1 and ggmm2, and runs EquityLine. Results close to the running threshold are saved to
    ''' DatiGenetico. It stops at once when genera has been cleared, and members it has not reached
    ''' keep their previous fitness.
    ''' </summary>
    Private Sub evaluate2()

        Dim i As Integer
        For i = 0 To POPSIZE - 1
            If genera Then
                Dim connOLE As System.Data.OleDb.OleDbCommand
                Dim adapterRepA As OleDbDataAdapter
                connOLE = New OleDbCommand()
                Dim myDataSetRepA As DataSet

                ' The swap is written back into the member, so the shorter period stays in gene(0)
                ' for later generations and for the stored record. mutate can break this order
                ' again, which is why it is checked on every evaluation.
                If (population(i).gene(0) > population(i).gene(1)) Then
                    ggmmtmpd = population(i).gene(0)
                    population(i).gene(0) = population(i).gene(1)
                    population(i).gene(1) = ggmmtmpd
                End If
                ' Assigning a Double to these Integer fields rounds it (halves go to the even
                ' integer), so for example a gene of 12.6 simulates a 13-day average.
                ggmm1 = population(i).gene(0)
                ggmm2 = population(i).gene(1)

                population(i).fitness = EquityLine()
                ' The test passes when fitness is above 90% of valmaxfit, and valmaxfit is then
                ' set to this fitness even if that is lower. For example, with valmaxfit 10000 the
                ' threshold is 9000, and a fitness of 9500 is stored and lowers valmaxfit to 9500.
                If population(i).fitness > (valmaxfit / 10 * 9) Then
                    valmaxfit = population(i).fitness
                    ' Verifica se esiste già il valore della Fitness per Titolo, DataElaborazione, Descrizione e Medie Mobili
                    connOLE = New OleDbCommand()
                    connOLE.Connection = DBConnessione2
                    connOLE.CommandType = CommandType.Text
                    ' Inserisci il record identificato nel database
                    cmdsql = "SELECT * FROM DatiGenetico WHERE RNTitolo=%n AND TipoTSPr=0 AND DataElaborazione=%d AND Descrizione=%s AND TSPrGGMediaM1=%n AND TSPrGGMediaM2=%n "
                    ' The key values are listed in the same order as the %n, %d and %s markers in
                    ' cmdsql; the numbers and dates are converted to String to build the array.
                    SetParSQL(cmdsql, New String() {rntitolo, dataorainit, descrelab, population(i).gene(0), population(i).gene(1)})
                    connOLE.CommandText = cmdsql
                    adapterRepA = New OleDbDataAdapter()
                    adapterRepA.SelectCommand = connOLE
                    myDataSetRepA = New DataSet()
                    adapterRepA.Fill(myDataSetRepA)

                    ' A row is inserted only if no row has the same security, date, description
                    ' and period pair. A pair that qualifies again in later generations therefore
                    ' keeps the generation number of its first appearance.
                    If myDataSetRepA.Tables(0).Rows.Count = 0 Then  ' non trovato allora lo inserisce
                        myDataSetRepA = Nothing
                        adapterRepA = Nothing
                        connOLE = Nothing

                        cmdsql = "INSERT INTO DatiGenetico (RNTitolo, TipoTSPr, DataElaborazione, Descrizione,Iterazione, Fitness, TSPrGGMediaM1, TSPrGGMediaM2) VALUES (%n, 0, %d, %s, %n, %n, %n, %n) "
                        ' The seven values follow the order of the seven markers in the INSERT,
                        ' with the generation number placed before the fitness.
                        SetParSQL(cmdsql, New String() {rntitolo, dataorainit, descrelab, generation, population(i).fitness, population(i).gene(0), population(i).gene(1)})
                        connOLE = New OleDbCommand()
                        With connOLE
                            .Connection = DBConnessione2
                            .CommandType = CommandType.Text
                            .CommandText = cmdsql
                            .ExecuteNonQuery()
                        End With
                        connOLE = Nothing
                    End If
                    myDataSetRepA = Nothing
                    adapterRepA = Nothing
                    connOLE = Nothing
                End If
                ' Lets the form handle clicks between members, which is how stopelab_Click gets
                ' the chance to clear genera mid-run.
                Application.DoEvents()
            Else
                Exit Sub
            End If

        Next
    End Sub
    ''' <summary>
    ''' Copies into slot POPSIZE the member whose fitness is highest and above the slot's current
    ''' value; among equal fitnesses the first one found wins. It must follow evaluate2. If no
    ''' member beats the stored value, cur_best stays 0 and member 0's genes are still copied while
    ''' the stored fitness is left unchanged.
    ''' </summary>
    Private Sub keep_the_best()
        Dim mem, i As Integer

        cur_best = 0
        For mem = 0 To POPSIZE - 1
            If population(mem).fitness > population(POPSIZE).fitness Then
                cur_best = mem
                population(POPSIZE).fitness = population(mem).fitness
            End If
        Next mem
        For i = 0 To NVARS - 1
            population(POPSIZE).gene(i) = population(cur_best).gene(i)
        Next i
    End Sub

    ''' <summary>
    ''' Finds the best and worst member by comparing adjacent pairs. If the current best is at least
    ''' as good as slot POPSIZE, it is copied into that slot; otherwise the stored best overwrites
    ''' the worst member. For example, with fitnesses 5, 9, 3 and a stored 8, member 1 goes to the
    ''' slot; with a stored 10, member 2 gets the stored genes.
    ''' </summary>
    Private Sub elitist()
        Dim i, best, worst As Integer
        Dim best_fit, worst_fit As Double

        best_fit = population(0).fitness
        worst_fit = population(0).fitness
        For i = 0 To POPSIZE - 2
            If population(i).fitness > population(i + 1).fitness Then
                If population(i).fitness >= best_fit Then
                    best_fit = population(i).fitness
                    best = i
                End If
                If population(i + 1).fitness <= worst_fit Then
                    worst_fit = population(i + 1).fitness
                    worst = i + 1
                End If
            Else
                If population(i).fitness <= worst_fit Then
                    worst_fit = population(i).fitness
                    worst = i
                End If
                If population(i + 1).fitness >= best_fit Then
                    best_fit = population(i + 1).fitness
                    best = i + 1
                End If
            End If
        Next
' Does a simple elitism
        If best_fit >= population(POPSIZE).fitness Then
            ' Only NVARS genes are copied, so the slot's gene(2) and gene(3) are not touched here.
            For i = 0 To NVARS - 1
                population(POPSIZE).gene(i) = population(best).gene(i)
                population(POPSIZE).fitness = population(best).fitness
            Next
        Else
            For i = 0 To NVARS - 1
                population(worst).gene(i) = population(POPSIZE).gene(i)
                population(worst).fitness = population(POPSIZE).fitness
            Next

        End If
    End Sub
    ''' <summary>
    ''' Roulette-wheel selection: each member is drawn with a chance equal to its share of the total
    ''' fitness. For example, fitnesses 10, 30 and 60 give rfitness 0.1, 0.3, 0.6 and cfitness 0.1,
    ''' 0.4, 1.0, so a draw of p = 0.25 picks member 1.
    ''' </summary>
    Private Sub sselect()
        Dim mem As Integer
        Dim i As Integer
        Dim j As Integer
        Dim p As Double

        Dim sum As Double


        sum = 0
        For mem = 0 To POPSIZE - 1
            sum = sum + population(mem).fitness
        Next

        For mem = 0 To POPSIZE - 1
            ' rfitness is only meaningful while every fitness is non-negative and the sum is
            ' positive; EquityLine's capital values are normally in that range.
            population(mem).rfitness = population(mem).fitness / sum
        Next

        population(0).cfitness = population(0).rfitness
        For mem = 1 To POPSIZE - 1
            population(mem).cfitness = population(mem - 1).cfitness + population(mem).rfitness
        Next

        For i = 0 To POPSIZE - 1 ' select survivors using cumulative fitness. 
            p = Rnd()
            If p < population(0).cfitness Then
                newpopulation(i) = population(0)
            Else
                For j = 0 To POPSIZE - 1
                    ' Intervals [cfitness(j), cfitness(j+1)) do not overlap, so at most one j
                    ' matches. For j = POPSIZE - 1 the test reads the best slot, whose cfitness
                    ' stays 0 from initialize, so that slot is never selected.
                    If (p >= population(j).cfitness And p < population(j + 1).cfitness) Then
                        newpopulation(i) = population(j + 1)
                    End If
                Next j
            End If
        Next i

        ' The structure assignment shares the gene array of the selected parent. A parent picked
        ' twice would then share one array, and crossover or mutate editing one copy would change
        ' the other. upper and lower stay shared because nothing writes them after initialize.
        For i = 0 To POPSIZE - 1
            population(i) = newpopulation(i)
            population(i).gene = newpopulation(i).gene.Clone()
        Next
    End Sub
    ''' <summary>
    ''' Loads the dates and closing prices of rntitolo between dataini and datafin, in date order,
    ''' into v_lb and v_fo starting at index 0. It narrows dataini and datafin to the dates actually
    ''' found. When no rows match, the arrays and ngiorni are left as they were, so callers reset
    ''' v_fo or ngiorni beforehand.
    ''' </summary>
    Private Sub InitTS()

        cmdsql = "SELECT Valori.Data, Valori.Chiusura, Valori.RNTitolo FROM Valori "
        ' The dates go into the SQL text as #...# literals in month/day/year order; the security
        ' number is trimmed because Str adds a leading space.
        cmdsql = cmdsql & "WHERE Valori.Data>=#" & Format(dataini, "MM/dd/yyyy") & "# AND Valori.Data<=#" & Format(datafin, "MM/dd/yyyy") & "# AND Valori.RNTitolo=" & Trim(Str(rntitolo)) & " ORDER BY Valori.Data "

        Dim connOLE As System.Data.OleDb.OleDbCommand
        Dim adapterRepA As OleDbDataAdapter
        connOLE = New OleDbCommand()
        Dim myDataSetRepA As DataSet
        Dim myDataRowRepA As DataRow

        connOLE = New OleDbCommand()
        connOLE.Connection = DBConnessione2
        connOLE.CommandType = CommandType.Text
        connOLE.CommandText = cmdsql
        adapterRepA = New OleDbDataAdapter()
        adapterRepA.SelectCommand = connOLE
        myDataSetRepA = New DataSet()
        adapterRepA.Fill(myDataSetRepA)
        If (myDataSetRepA.Tables(0).Rows.Count > 0) Then
            dataini = myDataSetRepA.Tables(0).Rows(0).Item(0)
            datafin = myDataSetRepA.Tables(0).Rows(myDataSetRepA.Tables(0).Rows.Count - 1).Item(0)

            ngiorni = myDataSetRepA.Tables(0).Rows.Count
            ' ReDim takes an upper bound, so each array gets ngiorni + 1 elements, one more than
            ' the rows; the last one keeps its default value.
            ReDim v_lb(ngiorni)
            ReDim v_fo(ngiorni)
            ReDim v_rsi(ngiorni)
            ReDim v_roc(ngiorni)
            ReDim v_rocm(ngiorni)
            Dim i As Integer = 0
            For Each myDataRowRepA In myDataSetRepA.Tables(0).Rows
                v_lb(i) = myDataRowRepA("Data")
                v_fo(i) = CType(myDataRowRepA("Chiusura"), Single)
                i = i + 1
            Next
        End If

        myDataSetRepA = Nothing
        adapterRepA = Nothing
        connOLE = Nothing
    End Sub
    ''' <summary>
    ''' Each member takes part with probability PXOVER, and the chosen members are paired in index
    ''' order. For example, if members 2, 5 and 7 are chosen, members 2 and 5 are crossed and member
    ''' 7 is left unpaired.
    ''' </summary>
    Private Sub crossover()
        Dim mem, one As Integer
        Dim first As Integer = 0
        Dim j As Double

        For mem = 0 To POPSIZE - 1
            j = Rnd()
            If j < PXOVER Then
                first = first + 1
                If first Mod 2 = 0 Then
                    Xover(one, mem)
                Else
                    one = mem
                End If
            End If
        Next mem
    End Sub
    ''' <summary>
    ''' One-point crossover that swaps genes 0 to point - 1 between the two members in place. With
    ''' NVARS 2, point is 1, so each member takes the other's first period and keeps its own second
    ''' period; with NVARS 1 nothing changes.
    ''' </summary>
    Private Sub Xover(ByVal one As Integer, ByVal two As Integer)
        Dim point As Integer
        Dim i As Integer

        If NVARS > 1 Then
            If NVARS = 2 Then
                point = 1
            Else
                point = CInt((CSng(Rnd()) Mod (NVARS - 1) + 1))
            End If

            For i = 0 To point - 1
                swap(population(one).gene(i), population(two).gene(i))
            Next i

        End If

    End Sub
    ''' <summary>
    ''' Array elements passed ByRef are bound to the elements themselves, so Xover's calls exchange
    ''' the genes inside the population arrays.
    ''' </summary>
    Private Sub swap(ByRef X As Double, ByRef Y As Double)
        Dim temp As Double

        temp = X : X = Y : Y = temp

    End Sub

    ''' <summary>
    ''' Each gene is replaced independently, with probability PMUTATION, by a fresh uniform value
    ''' between that member's bounds. For example, 20 members with 2 genes at 0.05 give about 2
    ''' replacements per generation.
    ''' </summary>
    Private Sub mutate()
        Dim l, j As Integer
        Dim lbound, hbound As Double 'lower and higher bounds
        Dim x As Double

        For l = 0 To POPSIZE - 1
            For j = 0 To NVARS - 1
                x = Rnd()
                If x < PMUTATION Then
                    lbound = population(l).lower(j)
                    hbound = population(l).upper(j)
                    population(l).gene(j) = randval(lbound, hbound)
                End If
            Next j
        Next l
    End Sub
    ''' <summary>
    ''' Adds one line per generation to listr and to the log. The line holds the best-so-far fitness
    ''' from slot POPSIZE, the mean and sample standard deviation of the members' fitness, and the
    ''' best pair as integers. Because it runs before evaluate2, the statistics describe fitness
    ''' values carried over from the previous evaluation.
    ''' </summary>
    Private Sub report()
        Dim mem As Integer
        Dim sum, sqsum As Double
        Dim maximum As Double
        Dim mean As Double
        Dim stddev As Double
        Dim sum_square As Double

        sum = 0.0
        sqsum = 0.0

        For mem = 0 To POPSIZE - 1
            sum = sum + population(mem).fitness
            sqsum = sqsum + population(mem).fitness * population(mem).fitness
        Next

        mean = sum / CDbl(POPSIZE)
        sum_square = mean * mean * POPSIZE

        ' This is the sample deviation sqrt((sum of squares - n * mean^2) / (n - 1)). For example,
        ' fitnesses 10, 20 and 30 give sqsum 1400, sum_square 1200 and stddev sqrt(200 / 2) = 10.
        stddev = System.Math.Sqrt((sqsum - sum_square) / (POPSIZE - 1))
        maximum = population(POPSIZE).fitness

        listr.Items.Add(Format(generation, "#000") + "         " + Format(maximum, "0.0") + "     " + Format(mean, "0.0") + "     " + Format(stddev, "0.0") + "        (" + Trim(Str(CInt(population(POPSIZE).gene(0)))) + Str(CInt(population(POPSIZE).gene(1))) + ")       [" + Format(Now, "hh:mm:ss") + "]")
        listr.Refresh()
        listr.SelectedIndex = listr.Items.Count - 1

        strcontenuto = strcontenuto + Str(generation) + "        " + Str(maximum) + "  " + Str(mean) + "  " + Str(stddev) + "   (" + Trim(Str(CInt(population(POPSIZE).gene(0)))) + Str(CInt(population(POPSIZE).gene(1))) + ")       [" + Format(Now, "hh:mm:ss") + "]" + vbCrLf
        ' Str puts a leading space before positive numbers, so Trim keeps the status text compact.
        ToolStripStatusLabel.Text = "Generazione n. " + Trim(Str(generation)) + "  (" + Trim(Str(maximum)) + ") ..."
    End Sub
    ''' <summary>
    ''' Drives one genetic run. It reads the parameters, builds descrelab, allocates the arrays,
    ''' writes the settings header to the log, then evaluates the first population and loops until
    ''' MAXGENS or a stop. At the end it reports the best member from slot POPSIZE to listr, the
    ''' log, t_parres4, t_parres5 and t_capitale2.
    ''' </summary>
    Private Sub ElaboraGenetico()
        Dim i As Integer

        ' CInt throws on text that is not numeric, while Val for the probabilities returns 0. An
        ' exception here passes out of ricors_Click after its Finally block resets genera.
        POPSIZE = CInt(Me.t_popol.Text)    ' population size
        MAXGENS = CInt(Me.t_gener.Text)    ' max_gens
        NVARS = 2                          ' no of problem variables
        PXOVER = Val(Me.t_xover.Text)      ' probability of crossover
        PMUTATION = Val(Me.t_mutat.Text) ' probability of mutation

        ' The resulting description reads like "... Pop.=50 Gen.=100 P.C.=0.8 P.M.=0.05 Cap.=10000
        ' Eq.L.=C". Because it is part of the DatiGenetico key, runs with different settings never
        ' match each other's rows.
        Me.descrelab = Format(dataini, "dd/MM/yy") + "-" + Format(datafin, "dd/MM/yy") + " Pop.=" + Trim(Str(POPSIZE))

        Me.descrelab = Me.descrelab + " Gen.=" + Trim(Str(MAXGENS)) + " P.C.=" + Format(PXOVER, "#0.###") + " P.M.=" + Format(PMUTATION, "#0.###")
        Me.descrelab = Me.descrelab + " Cap.=" + Trim(Str(capital1))
        If ParametriATT.EquityLineCumulative = 1 Then
            Me.descrelab = Me.descrelab + " Eq.L.=C"
        Else
            Me.descrelab = Me.descrelab + " Eq.L.=S"
        End If

        ' Each genotype is a structure whose arrays start as Nothing, so every element, including
        ' the best slot at index POPSIZE, needs its own gene, upper and lower arrays before
        ' initialize writes into them.
        ReDim v_pop(POPSIZE)
        ReDim population(POPSIZE)
        ReDim newpopulation(POPSIZE)
        For i = 0 To POPSIZE
            ReDim v_pop(i).gene(3)
            ReDim v_pop(i).upper(3)
            ReDim v_pop(i).lower(3)

            ReDim population(i).gene(3)
            ReDim population(i).upper(3)
            ReDim population(i).lower(3)

            ReDim newpopulation(i).gene(3)
            ReDim newpopulation(i).upper(3)
            ReDim newpopulation(i).lower(3)
        Next

        cur_best = 0
        generation = 0

        strcontenuto = strcontenuto + vbCrLf
        strcontenuto = strcontenuto + "Impostazioni Algoritmo Genetico:   [" & Format(Now, "dd/MM/yyyy  hh:mm:ss") & "]" & vbCrLf
        strcontenuto = strcontenuto + "POPSIZE:  " + Trim(Str(POPSIZE)) + vbCrLf ' population size
        strcontenuto = strcontenuto + "MAXGENS:  " + Trim(Str(MAXGENS)) + vbCrLf ' max_gens
        strcontenuto = strcontenuto + "NVARS:  " + Trim(Str(NVARS)) + vbCrLf ' no of problem variables
        strcontenuto = strcontenuto + "PXOVER:  " + Trim(Str(PXOVER)) + vbCrLf ' probability of crossover
        strcontenuto = strcontenuto + "PMUTATION:  " + Trim(Str(PMUTATION)) + vbCrLf ' probability of mutation
        strcontenuto = strcontenuto + vbCrLf

        Me.listr.Items.Add("numero    valore      fitness    deviazione")
        Me.listr.Items.Add("gener.     migliore     media     standard")
        Me.listr.Refresh()
        Me.listr.SelectedIndex = listr.Items.Count - 1
        strcontenuto = strcontenuto + "generation best              average            standard" + vbCrLf
        strcontenuto = strcontenuto + "number     value             fitness            deviation" + vbCrLf

        ' evaluate2 must fill fitness before keep_the_best compares members against the best slot.
        initialize()  ' initialize the population
        evaluate2()    ' evaluate the population
        keep_the_best()  ' keep the best

        ' generation is incremented before the genera check, so a stop leaves it one past the last
        ' completed generation.
        Do While (generation < MAXGENS)
            generation = generation + 1
            If Not genera Then Exit Do
            ' The bar reaches at most 99 here; for example generation 10 of 40 gives CInt(10 *
            ' 2.475) = 25.
            Me.pbar1.Value = CInt(generation * (99 / MAXGENS))
            ' sselect, crossover and mutate build the next population; evaluate2 then scores it,
            ' and elitist compares the fresh scores against the stored best so the best pair is
            ' never lost between generations.
            sselect() ' entire selection is always performed
            crossover()
            mutate()
            report() ' computes report statistics after mutation
            evaluate2()
            elitist()
            Application.DoEvents()
        Loop

        strcontenuto = strcontenuto + vbCrLf
        Me.listr.Items.Add("Simulation completed")
        strcontenuto = strcontenuto + "Simulation completed" + vbCrLf
        strcontenuto = strcontenuto + "Best member: " + vbCrLf

        ' Slot POPSIZE holds the best member over the whole run, which is not necessarily a member
        ' of the last generation.
        Me.listr.Items.Add("Best fitness = " + Trim(Str(population(POPSIZE).fitness)) + "    Best member:  (" + Trim(Str(CInt(population(POPSIZE).gene(0)))) + Str(CInt(population(POPSIZE).gene(1))) + ")")
        Me.listr.Refresh()
        Me.listr.SelectedIndex = listr.Items.Count - 1
        For i = 0 To NVARS - 1
            strcontenuto = strcontenuto + "Var(" + Trim(Str(i)) + ") = " + Str(population(POPSIZE).gene(i)) + "       [" + Str(CInt(population(POPSIZE).gene(i))) + "]" + vbCrLf
            If i = 0 Then
                ' The text boxes receive the periods rounded with CInt, the same values that
                ' evaluate2 used to compute the reported fitness.
                t_parres4.Text = CInt(population(POPSIZE).gene(i))
            Else
                t_parres5.Text = CInt(population(POPSIZE).gene(i))
            End If
        Next
        strcontenuto = strcontenuto + vbCrLf
        strcontenuto = strcontenuto + "Best fitness = " + Trim(Str(population(POPSIZE).fitness)) + vbCrLf
        strcontenuto = strcontenuto + "Success" + vbCrLf
        t_capitale2.Text = population(POPSIZE).fitness

    End Sub

    ''' <summary>
    ''' Backtests the crossover rule for periods ggmm1 and ggmm2 on v_fo and returns the final
    ''' capital. Crossing upward enters long; crossing downward closes it and, with chkFields0
    ''' checked, enters short. Each entry and exit pays a fixed commission and then a percentage
    ''' commission of at least 2. With EquityLineCumulative = 1 the capital is reinvested; otherwise
    ''' each trade restarts from capital1 and per-share results are combined at the end. With no
    ''' trades it returns capital1 unchanged.
    ''' </summary>
    Private Function EquityLine() As Double
        Dim ser, ser1 As Integer
        Dim ind As Single
        Dim commout, commin As Single
        Dim operazioni_positive, operazioni_negative As Integer
        Dim rendmediop As Single

        operazioni_positive = 0
        operazioni_negative = 0
        ' Trading starts only after the longer period, so both averages are past their seed value
        ' and ser - 1 is a valid index.
        ggmmtmp = ggmm1
        If ggmmtmp < ggmm2 Then ggmmtmp = ggmm2

        ultimaoper = 0
        capital2 = capital1
        Dim rendperopclass As Single
        Dim iop As Integer
        Dim rendtotpos, rendtotneg, singoloper As Single
        Dim rincclass, quoatt As Single
        Dim capitaleattres As Single
        Dim nroriga As Single

        capitaleattres = 0
        quoatt = 0
        nroriga = 0
        iop = 0
        rendtotpos = 0
        rendtotneg = 0
        rendperopclass = 0
        rincclass = 0
        ' a. Long / Short con 2 medie mobili
        For ser = 0 To ngiorni - 1
            ' Exponential average seeded by a simple average: entries before index ggmm1 - 1 hold
            ' v_fo(0), that index holds the mean of the first ggmm1 closes, and later entries
            ' weight the new close by 2 / (ggmm1 + 1). For example, period 3 and closes 10, 12,
            ' 14, 16 give 12 at index 2, then 0.5 * 16 + 0.5 * 12 = 14.
            If ser > ggmm1 - 2 Then
                If ser = ggmm1 - 1 Then
                    ind = 0
                    For ser1 = 0 To ggmm1 - 1
                        ind = ind + v_fo(ser1)
                    Next
                    ind = ind / ggmm1
                    v_rocm(ser) = ind
                Else
                    ind = 2 / (ggmm1 + 1)
                    v_rocm(ser) = ind * v_fo(ser) + (1 - ind) * v_rocm(ser - 1)
                End If
            Else
                v_rocm(ser) = v_fo(0)
            End If
        Next
        For ser = 0 To ngiorni - 1
            ' Same computation for period ggmm2 into v_rsi. If a period is longer than the series,
            ' every entry stays v_fo(0), the averages never cross and no trade happens.
            If ser > ggmm2 - 2 Then
                If ser = ggmm2 - 1 Then
                    ind = 0
                    For ser1 = 0 To ggmm2 - 1
                        ind = ind + v_fo(ser1)
                    Next
                    ind = ind / ggmm2
                    v_rsi(ser) = ind
                Else
                    ind = 2 / (ggmm2 + 1)
                    v_rsi(ser) = ind * v_fo(ser) + (1 - ind) * v_rsi(ser - 1)
                End If
            Else
                v_rsi(ser) = v_fo(0)
            End If
        Next
        ' Both crossing tests compare yesterday's and today's order of the two averages, so a
        ' crossing is recognised on the first day the ggmm1 average is strictly on the other side.
        For ser = 0 To ngiorni - 1
            If ser > ggmmtmp Then
                If ultimaoper = 2 Or ultimaoper = 0 Then
                    If v_rocm(ser - 1) <= v_rsi(ser - 1) And v_rocm(ser) > v_rsi(ser) Then
                        ' In long/short mode, state 2 means a short position is open, so it is
                        ' closed here before the new long entry; ultimaoper <> 0 skips this on the
                        ' very first entry.
                        If chkFields0.CheckState = CheckState.Checked AndAlso ultimaoper <> 0 Then
                            If ParametriATT.EquityLineCumulative = 1 Then
                                ' Short result on the held shares: shares * (2 * entry - exit).
                                ' For example, 100 shares entered at 50 and closed at 45 give 100
                                ' * 55 = 5500, the 5000 stake plus the 500 gain.
                                capital2 = capitaleattres * (2 * singoloper - v_fo(ser))
                                singoloper = v_fo(ser)

                                capital2 = capital2 - ParametriATT.TSCommissOutFisse

                                ' The percentage commission is taken on the capital after the
                                ' fixed one and is raised to 2 when smaller; for example, 1000 at
                                ' 0.1% gives 1, which is raised to 2.
                                commout = capital2 / 100 * ParametriATT.TSCommissOutPerc
                                If commout < 2 Then commout = 2
                                capital2 = capital2 - commout
                            Else
                                ' Non-cumulative mode tracks the per-share result of each trade in
                                ' rendperopclass, with the exit percentage charged twice. The
                                ' capital figures below only feed the per-trade listing.
                                rendperopclass = rendperopclass + singoloper - v_fo(ser) - (v_fo(ser) / 100 * ParametriATT.TSCommissOutPerc * 2.0)
                                singoloper = v_fo(ser)
                                capital2 = capitaleattres * singoloper

                                capital2 = capital2 - ParametriATT.TSCommissOutFisse

                                commout = capital2 / 100 * ParametriATT.TSCommissOutPerc
                                If commout < 2 Then commout = 2
                                capital2 = capital2 - commout

                                rincclass = rincclass + capital1 - capital2
                                If calcolosingolo Then
                                    iop = iop + 1
                                    ' For a short, the trade counts as positive when buying back
                                    ' costs no more than the starting capital; its return is
                                    ' capital1 / capital2 * 100 - 100, so 10000 against 9500 gives
                                    ' 5.26%.
                                    If capital2 <= capital1 Then
                                        operazioni_positive = operazioni_positive + 1
                                        rendtotpos = rendtotpos + (capital1 / capital2) * 100.0 - 100.0
                                    Else
                                        operazioni_negative = operazioni_negative + 1
                                        rendtotneg = rendtotneg + (capital1 / capital2) * 100.0 - 100.0
                                    End If
                                    listr.Items.Add(Mid(Str(iop) + "               ", 1, 15) + Format(v_lb(ser), "dd/MM/yy") + "          " + Format(((capital1 / capital2) * 100.0 - 100.0), "0.00"))
                                    listr.Refresh()
                                    listr.SelectedIndex = listr.Items.Count - 1
                                End If
                            End If
                        End If
                        ' nroriga counts invested days: one on each entry plus one for every day
                        ' spent long; it feeds the liquidity percentage.
                        nroriga = nroriga + 1
                        ' Entry: commissions come off the capital, and the rest buys
                        ' capitaleattres shares at today's close. The cumulative mode starts from
                        ' the running capital2, the other mode from capital1 every time.
                        If ParametriATT.EquityLineCumulative = 1 Then
                            capital2 = capital2 - ParametriATT.TSCommissInFisse
                            commin = capital2 / 100 * ParametriATT.TSCommissInPerc
                            If commin < 2 Then commin = 2
                            capital2 = capital2 - commin

                            singoloper = v_fo(ser)
                            capitaleattres = capital2 / singoloper
                        Else
                            capital2 = capital1 - ParametriATT.TSCommissInFisse
                            commin = capital2 / 100 * ParametriATT.TSCommissInPerc
                            If commin < 2 Then commin = 2
                            capital2 = capital2 - commin

                            singoloper = v_fo(ser)
                            capitaleattres = capital2 / singoloper
                            ' quoatt keeps the share count of the first entry only; the final
                            ' non-cumulative result scales rendperopclass by it.
                            If ultimaoper = 0 Then quoatt = capitaleattres
                        End If
                        ultimaoper = 1
                    End If
                ElseIf ultimaoper = 1 Then
                    ' Counted before the crossing test, so every day in state 1 adds to nroriga,
                    ' including the exit day.
                    nroriga = nroriga + 1
                    If v_rocm(ser - 1) >= v_rsi(ser - 1) And v_rocm(ser) < v_rsi(ser) Then
                        If ParametriATT.EquityLineCumulative = 1 Then
                            singoloper = v_fo(ser)
                            capital2 = capitaleattres * singoloper

                            capital2 = capital2 - ParametriATT.TSCommissOutFisse

                            commout = capital2 / 100 * ParametriATT.TSCommissOutPerc
                            If commout < 2 Then commout = 2
                            capital2 = capital2 - commout
                        Else
                            ' Long per-share result: exit minus entry, less the exit percentage
                            ' charged twice on the exit price.
                            rendperopclass = rendperopclass + v_fo(ser) - v_fo(ser) / 100 * _
                             ParametriATT.TSCommissOutPerc * 2.0 - singoloper
                            singoloper = v_fo(ser)
                            capital2 = capitaleattres * singoloper

                            capital2 = capital2 - ParametriATT.TSCommissOutFisse

                            commout = capital2 / 100 * ParametriATT.TSCommissOutPerc
                            If commout < 2 Then commout = 2
                            capital2 = capital2 - commout

                            rincclass = rincclass + capital2 - capital1
                            If calcolosingolo Then
                                iop = iop + 1
                                If capital2 >= capital1 Then
                                    operazioni_positive = operazioni_positive + 1
                                    rendtotpos = rendtotpos + (capital2 / capital1) * 100.0 - 100.0
                                Else
                                    operazioni_negative = operazioni_negative + 1
                                    rendtotneg = rendtotneg + (capital2 / capital1) * 100.0 - 100.0
                                End If
                                listr.Items.Add(Mid(Str(iop) + "               ", 1, 15) + Format(v_lb(ser), "dd/MM/yy") + "          " + Format(((capital2 / capital1) * 100.0 - 100.0), "0.00"))
                                listr.Refresh()
                                listr.SelectedIndex = listr.Items.Count - 1
                            End If
                        End If
                        ' In long/short mode the downward crossing also opens a short position at
                        ' the same close, with the same entry commissions as a long one.
                        If chkFields0.CheckState = CheckState.Checked Then
                            nroriga = nroriga + 1
                            If ParametriATT.EquityLineCumulative = 1 Then
                                capital2 = capital2 - ParametriATT.TSCommissInFisse
                                commin = capital2 / 100 * ParametriATT.TSCommissInPerc
                                If commin < 2 Then commin = 2
                                capital2 = capital2 - commin

                                singoloper = v_fo(ser)
                                capitaleattres = capital2 / singoloper
                            Else
                                capital2 = capital1 - ParametriATT.TSCommissInFisse
                                commin = capital2 / 100 * ParametriATT.TSCommissInPerc
                                If commin < 2 Then commin = 2
                                capital2 = capital2 - commin

                                singoloper = v_fo(ser)
                                capitaleattres = capital2 / singoloper
                                If ultimaoper = 0 Then quoatt = capitaleattres
                            End If
                        End If
                        ultimaoper = 2
                    End If
                End If
            End If
        Next

        ' After the For loop, ser is ngiorni, so ser - 1 is the last day used to close any
        ' position still open.
        ser = ser - 1
        ' A long position still open at the end is closed at the last close; in non-cumulative
        ' mode this last trade's per-share result charges the entry and exit percentages once
        ' each.
        If ultimaoper = 1 Then
            If ParametriATT.EquityLineCumulative = 1 Then
                singoloper = v_fo(ser)
                capital2 = capitaleattres * singoloper

                capital2 = capital2 - ParametriATT.TSCommissOutFisse

                commout = capital2 / 100 * ParametriATT.TSCommissOutPerc
                If commout < 2 Then commout = 2
                capital2 = capital2 - commout
            Else
                rendperopclass = rendperopclass + v_fo(ser) - v_fo(ser) / 100 * _
                (ParametriATT.TSCommissInPerc + ParametriATT.TSCommissOutPerc) - singoloper

                singoloper = v_fo(ser)
                capital2 = capitaleattres * singoloper

                capital2 = capital2 - ParametriATT.TSCommissOutFisse

                commout = capital2 / 100 * ParametriATT.TSCommissOutPerc
                If commout < 2 Then commout = 2
                capital2 = capital2 - commout

                rincclass = rincclass + capital2 - capital1
                If calcolosingolo Then
                    iop = iop + 1
                    If capital2 >= capital1 Then
                        operazioni_positive = operazioni_positive + 1
                        rendtotpos = rendtotpos + (capital2 / capital1) * 100.0 - 100.0
                    Else
                        operazioni_negative = operazioni_negative + 1
                        rendtotneg = rendtotneg + (capital2 / capital1) * 100.0 - 100.0
                    End If
                    listr.Items.Add(Mid(Str(iop) + "               ", 1, 15) + Format(v_lb(ser), "dd/MM/yy") + "          " + Format(((capital2 / capital1) * 100.0 - 100.0), "0.00"))
                    listr.Refresh()
                    listr.SelectedIndex = listr.Items.Count - 1
                End If
            End If
        ElseIf ultimaoper = 2 Then
            If chkFields0.CheckState = CheckState.Checked Then
                If ParametriATT.EquityLineCumulative = 1 Then
                    capital2 = capitaleattres * (2 * singoloper - v_fo(ser))
                    singoloper = v_fo(ser)

                    capital2 = capital2 - ParametriATT.TSCommissOutFisse

                    commout = capital2 / 100 * ParametriATT.TSCommissOutPerc
                    If commout < 2 Then commout = 2
                    capital2 = capital2 - commout
                Else
                    rendperopclass = rendperopclass + singoloper - v_fo(ser) - (v_fo(ser) / 100 * ParametriATT.TSCommissOutPerc * 2.0)
                    singoloper = v_fo(ser)
                    capital2 = capitaleattres * singoloper

                    capital2 = capital2 - ParametriATT.TSCommissOutFisse

                    commout = capital2 / 100 * ParametriATT.TSCommissOutPerc
                    If commout < 2 Then commout = 2
                    capital2 = capital2 - commout

                    rincclass = rincclass + capital1 - capital2
                    If calcolosingolo Then
                        iop = iop + 1
                        If capital2 <= capital1 Then
                            operazioni_positive = operazioni_positive + 1
                            rendtotpos = rendtotpos + (capital1 / capital2) * 100.0 - 100.0
                        Else
                            operazioni_negative = operazioni_negative + 1
                            rendtotneg = rendtotneg + (capital1 / capital2) * 100.0 - 100.0
                        End If
                        listr.Items.Add(Mid(Str(iop) + "               ", 1, 15) + Format(v_lb(ser), "dd/MM/yy") + "          " + Format(((capital1 / capital2) * 100.0 - 100.0), "0.00"))
                        listr.Refresh()
                        listr.SelectedIndex = listr.Items.Count - 1
                    End If
                End If
            End If
        End If

        ' Non-cumulative final capital is capital1 + rendperopclass * quoatt. For example, 200
        ' first-entry shares and a per-share total of 3.5 give capital1 + 700.
        If ParametriATT.EquityLineCumulative <> 1 Then
            If quoatt <> 0 Then
                capital2 = (rendperopclass + capital1 / quoatt) * quoatt
            End If
        End If

        ' The statistics below appear only for a single evaluation from calc_Click; the detailed
        ' lines appear only in non-cumulative mode.
        If calcolosingolo Then
            listr.Items.Add("Percentuale Totale di Rendimento:  " + Format(capital2 / capital1 * 100.0 - 100.0, "0.00"))
            If ParametriATT.EquityLineCumulative <> 1 Then
                ' An Integer in an If is True when nonzero, so the average divides by the count
                ' only when there was at least one positive trade.
                If operazioni_positive Then
                    rendtotpos = rendtotpos / operazioni_positive
                Else
                    rendtotpos = 0
                End If
                listr.Items.Add("Numero Operazioni Positive:  " + Format(operazioni_positive, "0") + "    Media Rendimenti:  " + Format(rendtotpos, "0.00") + " %")

                If rendtotneg Then
                    rendtotneg = rendtotneg / operazioni_negative
                Else
                    rendtotneg = 0
                End If
                listr.Items.Add("Numero Operazioni Negative:  " + Format(operazioni_negative, "0") + "    Media Rendimenti:  " + Format(rendtotneg, "0.00") + " %")
                If operazioni_negative <> 0 Then
                    ' Gain/loss ratio: |average gain| / |average loss| times positive count over
                    ' negative count. For example, 4 and -2 with 6 wins and 3 losses give 2 * 2 =
                    ' 4; with no losing trades the divisor count is replaced by 0.1.
                    listr.Items.Add("Rapporto Gain/Loss totale G/L:  " + Format((Math.Abs(rendtotpos) / Math.Abs(rendtotneg)) * (operazioni_positive / operazioni_negative), "0.00"))
                Else
                    listr.Items.Add("Rapporto Gain/Loss totale G/L:  " + Format((Math.Abs(rendtotpos) / Math.Abs(rendtotneg)) * (operazioni_positive / 0.1), "0.00"))
                End If

                ' Share of winning trades, 100 * pos / (pos + neg) written another way; for
                ' example, 3 wins and 1 loss give 100 - 100 / 4 = 75, and 50 is shown when there
                ' were no trades.
                If operazioni_positive = 0 And operazioni_negative = 0 Then
                    rendmediop = 50
                ElseIf operazioni_positive <> 0 And operazioni_negative = 0 Then
                    rendmediop = 100
                ElseIf operazioni_positive = 0 And operazioni_negative <> 0 Then
                    rendmediop = 0
                ElseIf operazioni_positive <> 0 And operazioni_negative <> 0 Then
                    rendmediop = 100 - (100 / (1 + (operazioni_positive / operazioni_negative)))
                End If
                listr.Items.Add("Percentuale Operazioni Positive:  " + Format(rendmediop, "0.00") + " %")

                ' Out-of-market share of the period: 0 in long/short mode, otherwise 100 minus
                ' invested days as a percentage of ngiorni; for example, 50 invested days out of
                ' 200 give 75.
                If chkFields0.CheckState = CheckState.Checked Then
                    rendmediop = 0
                Else
                    If nroriga = 0 Then
                        rendmediop = 100
                    Else
                        rendmediop = 100 - ((nroriga) / (ngiorni / 100))
                    End If
                End If
                listr.Items.Add("Percentuale Periodo di Liquidità:  " + Format(rendmediop, "0.00") + " %")
            End If
        End If

        EquityLine = capital2
    End Function

    ''' <summary>
    ''' Copies fitness and all four genes of the members into v_pop, sorts the fitness values in
    ''' descending order and appends the resulting list to the log. Each bubble-sort pass pushes the
    ''' smallest remaining fitness to the end and shortens the range by one, so the loop ends at the
    ''' latest when the range is empty.
    ''' </summary>
    Private Sub StampaPop()
        Dim i, j As Integer
        For i = 0 To POPSIZE - 1
            v_pop(i).fitness = population(i).fitness
            v_pop(i).gene(0) = population(i).gene(0)
            v_pop(i).gene(1) = population(i).gene(1)
            v_pop(i).gene(2) = population(i).gene(2)
            v_pop(i).gene(3) = population(i).gene(3)
        Next
        Dim trovato As Integer
        Dim ultimo As Integer = POPSIZE
        trovato = 1
        Dim temp1, temp2, scam As Double
        Do While trovato <> 0
            trovato = 0
            For i = 1 To ultimo - 1
                j = i + 1
                temp1 = v_pop(i - 1).fitness
                temp2 = v_pop(j - 1).fitness
                ' Equal values also count as an exchange, so a pass ends the sort early only when
                ' every compared pair is strictly descending.
                If temp1 <= temp2 Then
                    scam = v_pop(i - 1).fitness
                    v_pop(i - 1).fitness = v_pop(j - 1).fitness
                    v_pop(j - 1).fitness = scam
                    trovato = 1
                End If
            Next
            ultimo = ultimo - 1
        Loop

        strcontenuto = strcontenuto & vbCrLf
        strcontenuto = strcontenuto & "------------------------------------------------------------------------" & vbCrLf
        strcontenuto = strcontenuto & "Popolazione:" & vbCrLf
        strcontenuto = strcontenuto & vbCrLf

        For i = 0 To POPSIZE - 1
            strcontenuto = strcontenuto + Trim(Str(v_pop(i).fitness)) + "   " + Trim(Str(CInt(v_pop(i).gene(0)))) + Str(CInt(v_pop(i).gene(1))) + Str(CInt(v_pop(i).gene(2))) + Str(CInt(v_pop(i).gene(3))) + vbCrLf
        Next
        strcontenuto = strcontenuto & "------------------------------------------------------------------------" & vbCrLf
        strcontenuto = strcontenuto & vbCrLf

    End Sub

    ''' <summary>
    ''' Keeps the form's entries in the str_ variables for the next opening; Load restores t_ini and
    ''' t_fin from them. The commission values are written to the Titoli table only if one of their
    ''' boxes was edited.
    ''' </summary>
    Private Sub f_genetico_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' salva i parametri sul DB

        str_t_popol = Me.t_popol.Text
        str_t_gener = Me.t_gener.Text
        str_t_xover = Me.t_xover.Text
        str_t_mutat = Me.t_mutat.Text
        str_t_ini = Me.t_ini.Text
        str_t_fin = Me.t_fin.Text
        str_t_capitale = Me.t_capitale.Text

        ' Se modificato, aggiorna il sistema Commissioni Variabili
        If Me.t_parlb10.Modified OrElse Me.t_parlb11.Modified OrElse Me.t_parlb12.Modified OrElse Me.t_parlb13.Modified Then

        ' OleDb binds ? parameters by position, so the AddWithValue calls must follow the order of
        ' the columns in the UPDATE, with RN last. CDbl throws if a commission box is not numeric.
        Dim connOLE As New System.Data.OleDb.OleDbCommand()
        With connOLE
            .Connection = DBConnessione2
            .CommandType = CommandType.Text
            .CommandText = "UPDATE Titoli SET TSCommissInFisse=?, TSCommissInPerc=?, TSCommissOutFisse=?, TSCommissOutPerc=? WHERE RN=?"
            .Parameters.AddWithValue("?", CDbl(Me.t_parlb10.Text))
            .Parameters.AddWithValue("?", CDbl(Me.t_parlb11.Text))
            .Parameters.AddWithValue("?", CDbl(Me.t_parlb12.Text))
            .Parameters.AddWithValue("?", CDbl(Me.t_parlb13.Text))
            .Parameters.AddWithValue("?", rntitolo)
            .ExecuteNonQuery()
        End With
        End If

        str_t_parlb4 = Me.t_parlb4.Text
        str_t_parub4 = Me.t_parub4.Text
        str_t_parlb5 = Me.t_parlb5.Text
        str_t_parub5 = Me.t_parub5.Text

        ' CheckState is stored as the text of its numeric value; Str adds a leading space that
        ' Trim removes.
        str_chkFields0 = Trim(Str(Me.chkFields0.CheckState))
    End Sub

    ''' <summary>
    ''' Resets the run flag, loads the security's parameters and fills the boxes from
    ''' PreferenzeGenerali; the later chkFields4 assignment from the preferences overrides the one
    ''' taken from the security. The result boxes start from the periods currently shown in
    ''' f_titoli.
    ''' </summary>
    Private Sub f_genetico_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        genera = 0
        ParametriATT = ReadParTitolo(rntitolo)
        Me.Text = "Algoritmo Genetico per l'Ottimizzazione dei Parametri del Titolo " & ParametriATT.Nome & " ..."
        Me.chkFields4.CheckState = ParametriATT.EquityLineCumulative

        Me.ToolStripStatusLabel.Text = "Status"
        pbar1.Value = 0

        Me.t_popol.Text = PreferenzeGenerali.GeneticoNumeroIndividui
        Me.t_gener.Text = PreferenzeGenerali.GeneticoNumeroGenerazioni
        Me.t_xover.Text = PreferenzeGenerali.GeneticoProbabilitaCrossover
        Me.t_mutat.Text = PreferenzeGenerali.GeneticoProbabilitaMutazione
        Me.t_ini.Text = str_t_ini
        Me.t_fin.Text = str_t_fin
        Me.t_capitale.Text = PreferenzeGenerali.GeneticoCapitaleIniziale

        Me.t_parlb10.Text = Format(PreferenzeGenerali.GeneticoCommissioniFisseIn, "0.0")
        Me.t_parlb11.Text = Format(PreferenzeGenerali.GeneticoCommissioniPercIn, "0.00")
        Me.t_parlb12.Text = Format(PreferenzeGenerali.GeneticoCommissioniFisseOut, "0.0")
        Me.t_parlb13.Text = Format(PreferenzeGenerali.GeneticoCommissioniPercOut, "0.00")

        Me.t_parlb4.Text = PreferenzeGenerali.GeneticoValoreMinimoMM1
        Me.t_parub4.Text = PreferenzeGenerali.GeneticoValoreMassimoMM1
        Me.t_parlb5.Text = PreferenzeGenerali.GeneticoValoreMinimoMM2
        Me.t_parub5.Text = PreferenzeGenerali.GeneticoValoreMassimoMM2

        Me.chkFields4.CheckState = PreferenzeGenerali.GeneticoEquityCumulativa

        Me.chkFields0.CheckState = PreferenzeGenerali.GeneticoLongShort

        Me.t_parres4.Text = f_titoli.t_tsprggmm1.Text
        Me.t_parres5.Text = f_titoli.t_tsprggmm2.Text

    End Sub

    ''' <summary>
    ''' Starts a full genetic run unless one is active; the Try/Finally resets genera and the cursor
    ''' even when a step throws. The log file name combines path_db, the security name and the
    ''' current time.
    ''' </summary>
    Private Sub ricors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ricors.Click

        If genera <> 0 Then Exit Sub
        genera = -1
        Try

        Cursor.Current = Cursors.AppStarting

        Dim nomefilelog As String
        calcolosingolo = 0
        valmaxfit = 0

        Me.listr.Items.Clear()
        Me.listr.Refresh()
        ' CType to Date throws on text that is not a date; the Finally block still resets genera.
        dataini = CType(t_ini.Text, Date)
        datafin = CType(t_fin.Text, Date)
        capital1 = Val(t_capitale.Text)
        capital2 = 0
        basersi = 0
        sogliarsi = 0
        baseroc = 0
        ggmmroc = 0
        ngiorni = 0
        ggmm1 = 0
        ggmm2 = 0
        dataorainit = Today
        ' HH is the 24-hour clock and seconds are included, so only two runs in the same second
        ' build the same name.
        nomefilelog = path_db & "LogGenetico\" & ParametriATT.Nome & "_" & Format(Now, "yyyyMMdd_HH-mm-ss") & ".log"

        ' An existing log with the same name is deleted first, so the append in WriteAllText
        ' starts from an empty file.
        If My.Computer.FileSystem.FileExists(nomefilelog) Then Kill(nomefilelog)

        strcontenuto = ""
        strcontenuto = strcontenuto + "---------------------------------------------------------------------------------------" + vbCrLf
        strcontenuto = strcontenuto + "Momentum  Version X  -  By Mario Bianchi" + vbCrLf
        strcontenuto = strcontenuto + "Algoritmo Genetico per l'Ottimizzazione dei Parametri del Trading System di Momentum" + vbCrLf
        strcontenuto = strcontenuto + "---------------------------------------------------------------------------------------" + vbCrLf
        strcontenuto = strcontenuto + vbCrLf
        strcontenuto = strcontenuto & "Paniere: " & ParametriATT.Paniere & vbCrLf
        strcontenuto = strcontenuto & "Titolo: " & ParametriATT.Nome & vbCrLf
        strcontenuto = strcontenuto & "Data Inizio: " & t_ini.Text & vbCrLf
        strcontenuto = strcontenuto & "Data Fine: " & t_fin.Text & vbCrLf
        strcontenuto = strcontenuto & "Capitale Iniziale: " & t_capitale.Text & vbCrLf
        strcontenuto = strcontenuto & vbCrLf

        strcontenuto = strcontenuto & "Sistema basato su due Medie Mobili:" & vbCrLf
        strcontenuto = strcontenuto & "Limiti MM1: " & t_parlb4.Text & " - " & t_parub4.Text & vbCrLf
        strcontenuto = strcontenuto & "Limiti MM2: " & t_parlb5.Text & " - " & t_parub5.Text & vbCrLf
        strcontenuto = strcontenuto & vbCrLf

        dtora = Now
        Me.listr.Items.Add("Inizio Elaborazione   [" + Format(dtora, "dddd, MMM d yyyy  hh:mm:ss") + "]")
        Me.listr.Refresh()
        strcontenuto = strcontenuto & "Inizio Elaborazione   [" + Format(dtora, "dddd, MMM d yyyy  hh:mm:ss") + "]" + vbCrLf
        strcontenuto = strcontenuto & vbCrLf

        InitTS()
        ' AndAlso stops the index if v_fo was never loaded; a first close of 0 also skips the run.
        If v_fo IsNot Nothing AndAlso v_fo(0) <> 0 Then
            ElaboraGenetico()
        End If

        Me.listr.Items.Add("Fine Elaborazione   [" + Format(Now, "dddd, MMM d yyyy  hh:mm:ss") + "]")
        Me.listr.Refresh()
        strcontenuto = strcontenuto & "Fine Elaborazione   [" + Format(Now, "dddd, MMM d yyyy  hh:mm:ss") + "]" + vbCrLf

        strcontenuto = strcontenuto & "---------------------------------------------------------------------------------------" + vbCrLf

        ' The log is written even after a stop, because stopelab_Click only clears genera and
        ' control returns here through the loops.
        My.Computer.FileSystem.WriteAllText(nomefilelog, strcontenuto, True)

        Me.pbar1.Value = 0
        ToolStripStatusLabel.Text = "Fine Elaborazione ... "
        Finally
            genera = 0
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Not 0 is -1 (True), so the click does nothing when no run is active. Clearing genera ends
    ''' evaluate2 and the generation loop at their next check.
    ''' </summary>
    Private Sub stopelab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stopelab.Click
        If Not genera Then Exit Sub
        Cursor.Current = Cursors.Default
        genera = 0
        strcontenuto = strcontenuto & vbCrLf
        dtora = Now
        Me.listr.Items.Add("Interruzione Elaborazione   [" + Format(dtora, "dddd, MMM d yyyy  hh:mm:ss") + "]")
        Me.listr.Refresh()
        strcontenuto = strcontenuto & "Interruzione Elaborazione   [" + Format(dtora, "dddd, MMM d yyyy  hh:mm:ss") + "]" + vbCrLf
        strcontenuto = strcontenuto & vbCrLf
        ToolStripStatusLabel.Text = "Interruzione Elaborazione ... "
    End Sub

    ''' <summary>
    ''' Scores one pair of periods taken from t_parres4 and t_parres5, with calcolosingolo set so
    ''' that EquityLine lists every trade and the statistics. The arrays are reallocated with
    ''' whatever POPSIZE the last run left (0 before any run, which gives one-element arrays).
    ''' </summary>
    Private Sub calc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calc.Click
        Dim i As Integer
        If genera <> 0 Then Exit Sub

        Cursor.Current = Cursors.AppStarting
        ' re-setta le variabili per iniziare
        ReDim v_pop(POPSIZE)
        ReDim population(POPSIZE)
        ReDim newpopulation(POPSIZE)
        For i = 0 To POPSIZE
            ReDim v_pop(i).gene(3)
            ReDim v_pop(i).upper(3)
            ReDim v_pop(i).lower(3)

            ReDim population(i).gene(3)
            ReDim population(i).upper(3)
            ReDim population(i).lower(3)

            ReDim newpopulation(i).gene(3)
            ReDim newpopulation(i).upper(3)
            ReDim newpopulation(i).lower(3)
        Next

        calcolosingolo = -1
        genera = -1
        Me.listr.Items.Clear()
        dtora = Now
        Me.listr.Items.Add("Inizio Elaborazione   [" + Format(dtora, "dddd, MMM d yyyy  hh:mm:ss") + "]")
        Me.listr.Refresh()

        dataini = CType(t_ini.Text, Date)
        datafin = CType(t_fin.Text, Date)
        capital1 = Val(t_capitale.Text)

        ' Clearing v_fo makes the test after InitTS depend only on this load.
        v_fo = Nothing
        InitTS()
        If v_fo IsNot Nothing AndAlso v_fo(0) <> 0 Then
            capital1 = Val(t_capitale.Text)
            ' Val followed by assignment to an Integer rounds halves to even, so "12.5" gives a
            ' period of 12.
            ggmm1 = Val(t_parres4.Text)
            ggmm2 = Val(t_parres5.Text)
            ' basersi, sogliarsi, baseroc and ggmmroc are only ever set to 0 in this class, so
            ' this tests that ggmm1 + ggmm2 is nonzero and that neither period is 0.
            If basersi + sogliarsi + baseroc + ggmmroc + ggmm1 + ggmm2 <> 0 AndAlso ggmm1 <> 0 AndAlso ggmm2 <> 0 Then
                If ParametriATT.EquityLineCumulative <> 1 Then
                    listr.Items.Add("Operaz.        Data              Rendimento %")
                    listr.Refresh()
                    listr.SelectedIndex = listr.Items.Count - 1
                End If

                ' Qui calcola il valore dell'EquityLine
                t_capitale2.Text = Trim(Str(EquityLine()))

                ' t_capitale2 holds the final capital just computed for the pair shown.
                listr.Items.Add("Simulazione completata")

                listr.Items.Add("Best fitness = " + t_capitale2.Text + "    Best member:  (" + Trim(Str(ggmm1)) + Str(ggmm2) + ")")
                listr.Refresh()
                listr.SelectedIndex = listr.Items.Count - 1
            Else
                MsgBox("Parametri nulli !!!  Reinserire per poter calcolare la Fitness.", vbExclamation, PGLABEL)
                Me.t_parres4.Select()
            End If
        End If

        Me.listr.Items.Add("Fine elaborazione   [" + Format(Now, "dddd, MMM d yyyy  hh:mm:ss") + "]")
        Me.listr.Refresh()

        genera = 0
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sends the rounded periods back to f_titoli and saves them there; for example, "12.5" becomes
    ''' 12 after CInt.
    ''' </summary>
    Private Sub applicaval_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles applicaval.Click
        f_titoli.t_tsprggmm1.Text = Trim(Str(CInt(Val(t_parres4.Text))))
        f_titoli.t_tsprggmm2.Text = Trim(Str(CInt(Val(t_parres5.Text))))
        f_titoli.SaveCampi()

    End Sub

    Private Sub grigliadati_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grigliadati.Click
        ' Apre la finestra che visualizza la griglia 
        f_gridgene.ShowDialog()
    End Sub

    ''' <summary>
    ''' Selecting each row in turn makes listr.Text return that row's text. The clipboard is
    ''' replaced on every pass with the growing text, so it ends up holding all rows and the
    ''' selection ends on the last row.
    ''' </summary>
    Private Sub CopiaReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopiaReport.Click
        Dim i As Integer
        Dim appo As String
        Clipboard.Clear()
        For i = 0 To listr.Items.Count - 1
            listr.SelectedIndex = i
            appo = appo + listr.Text + vbCrLf
            Clipboard.SetText(appo, TextDataFormat.UnicodeText)
        Next
    End Sub

    ''' <summary>
    ''' Sets ftipoprefer to 6 before opening the options dialog, then reloads the run settings,
    ''' commissions, period bounds and check boxes from PreferenzeGenerali; t_ini, t_fin and the
    ''' result boxes are left as they were.
    ''' </summary>
    Private Sub Preferenze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Preferenze.Click
        Dim fopzioni As New f_opzioni
        ftipoprefer = 6
        fopzioni.ShowDialog()
        Me.t_popol.Text = PreferenzeGenerali.GeneticoNumeroIndividui
        Me.t_gener.Text = PreferenzeGenerali.GeneticoNumeroGenerazioni
        Me.t_xover.Text = PreferenzeGenerali.GeneticoProbabilitaCrossover
        Me.t_mutat.Text = PreferenzeGenerali.GeneticoProbabilitaMutazione
        Me.t_capitale.Text = PreferenzeGenerali.GeneticoCapitaleIniziale

        Me.t_parlb10.Text = Format(PreferenzeGenerali.GeneticoCommissioniFisseIn, "0.0")
        Me.t_parlb11.Text = Format(PreferenzeGenerali.GeneticoCommissioniPercIn, "0.00")
        Me.t_parlb12.Text = Format(PreferenzeGenerali.GeneticoCommissioniFisseOut, "0.0")
        Me.t_parlb13.Text = Format(PreferenzeGenerali.GeneticoCommissioniPercOut, "0.00")

        Me.t_parlb4.Text = PreferenzeGenerali.GeneticoValoreMinimoMM1
        Me.t_parub4.Text = PreferenzeGenerali.GeneticoValoreMassimoMM1
        Me.t_parlb5.Text = PreferenzeGenerali.GeneticoValoreMinimoMM2
        Me.t_parub5.Text = PreferenzeGenerali.GeneticoValoreMassimoMM2

        Me.chkFields4.CheckState = PreferenzeGenerali.GeneticoEquityCumulativa

        Me.chkFields0.CheckState = PreferenzeGenerali.GeneticoLongShort

    End Sub

End Class
