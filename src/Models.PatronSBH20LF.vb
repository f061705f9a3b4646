Partial Public Class Models

#Region "----------------------------- zzz_crear_patron_sbh20lf ------------------------"
    ''' <summary>
    ''' Fills the patron table of the given model with fixed numbers. The first index is the point,
    ''' from 10 to 30. The second index is the view, and only 0 and 18 are used. The third index is
    ''' the position, from 0 to 36. That makes 21 × 2 × 37 = 1554 cells. Nothing is read or
    ''' computed, so every call writes the same numbers into the same cells. Cells outside those
    ''' ranges keep whatever they held before. Being Private Shared, it can only be called from
    ''' inside Models, though any part of the partial class can call it.
    ''' </summary>
    Private Shared Sub zzz_crear_patron_sbh20lf(ByVal caja As Model)
        ' caja must not be Nothing. With evaluates it once, and the first .patron access would
        ' then throw NullReferenceException. Whatever stores patron must accept indexes up to (30,
        ' 18, 36), because all three maxima are written below.
        With caja

'00 batería
'10 estribo sup sobre cuerpo longitudinal
'11 estribo sup sobre cuerpo transversal
'12 bloque
'13 acerca mástil carga a la batería inf
'14 suma de accesorios 2 y 3
'15 estructura telescópica extendida
'16 estructura telescópica recogida
'17 suma de accesorios 5 y 6
'18 agujero inf de la mástil carga sobre el puente
'19 bisagra sup
'20 bisagra inf
'21 puente
'22 barra ala bisagras
'23  enganche plataforma de carga
'24 bisagras izq/der

            .patron(10, 0, 0) = 76.32117
            ' In every block, the value at point 10 is 7/9 (about 0.7778) of the value at point
            ' 11. For example, 98.12722 × 7 / 9 ≈ 76.32117. If point 11 of any block is changed,
            ' point 10 has to change with it to keep that ratio. That is why point 10 always sits
            ' near 63 to 77 while the other points run much higher.
            .patron(11, 0, 0) = 98.12722
            ' Within a block only the first index changes, from 10 to 30, while the view and
            ' position are repeated as literals on all 21 lines. If a line is copied and its first
            ' index is not updated, two lines assign the same cell. VB keeps whichever assignment
            ' runs later and raises no error, and the cell that was meant to be filled keeps what
            ' it held before the call. Each (point, view, position) triple therefore has to be
            ' checked by eye whenever lines are added, copied or edited.
            .patron(12, 0, 0) = 99.60992
            .patron(13, 0, 0) = 99.57052
            ' Point 14 under view 0 is above 100 only at positions 0, 1 and 2, with 100.1428,
            ' 100.1225 and 100.0204, and it drops to 99.97186 at position 3. Its lowest view-0
            ' value is 89.30482 at position 28, so across all 37 positions it moves by only about
            ' 10.84. Even this slow point does not fall on every step: position 29 gives 89.46085,
            ' which is above position 28.
            .patron(14, 0, 0) = 100.1428
            .patron(15, 0, 0) = 96.49888
            ' These figures are not capped at 100. This cell holds 101.3302. Across the method the
            ' range is 34.53547 at (30, 18, 31) up to 104.4323 at (24, 18, 2), so code that reads
            ' the table must not assume a 0 to 100 range.
            .patron(16, 0, 0) = 101.3302
            ' Points differ widely in how far they move across the 37 positions of view 0. Points
            ' 10 to 16 each stay within a band narrower than 15. Point 13, for example, runs only
            ' from 92.10275 to 99.57052. Points 17 to 30 each span more than 21, and point 30 runs
            ' from 43.41883 to 95.43099, a spread of about 52. A single tolerance applied to every
            ' point would therefore act very differently on the first seven points and on the last
            ' fourteen.
            .patron(17, 0, 0) = 94.11273
            .patron(18, 0, 0) = 95.06715
            .patron(19, 0, 0) = 99.05405
            .patron(20, 0, 0) = 97.95728
            .patron(21, 0, 0) = 96.62127
            .patron(22, 0, 0) = 98.89564
            .patron(23, 0, 0) = 98.44534
            ' Point 24 under view 0 climbs over the first four positions, through 99.072,
            ' 99.15014, 99.29416 and 99.3223, and only then turns down to 99.16515 at position 4.
            ' Its lowest view-0 value, 70.47069, comes much later at position 34. Because of this
            ' short rise at the start, the largest value of a point is not necessarily in the
            ' first block.
            .patron(24, 0, 0) = 99.072
            .patron(25, 0, 0) = 93.55358
            ' Point 26 moves against most of its neighbours at the start. From position 0 to
            ' position 4 it rises from 92.75938 to 94.26639, a gain of 1.50701, while points 12 to
            ' 22 each end position 4 lower than they began. Point 23 rises in the same way, from
            ' 98.44534 to 99.51842, a gain of 1.07308, so the direction of change from one
            ' position to the next depends on the point.
            .patron(26, 0, 0) = 92.75938
            .patron(27, 0, 0) = 95.33708
            .patron(28, 0, 0) = 99.46731
            .patron(29, 0, 0) = 97.11002
            ' Point 30 closes every block. A new point would need one more line in each of the 74
            ' blocks (37 positions × 2 views), and point 10 would still have to follow the 7/9
            ' rule against point 11.
            .patron(30, 0, 0) = 94.94688

            '01 mástil carga vertical
            .patron(10, 0, 1) = 76.6814
            ' The 7/9 rule holds here as well: 98.59037 × 7 / 9 ≈ 76.6814.
            .patron(11, 0, 1) = 98.59037
            ' Between positions 0 and 1, point 11 rises by 0.46315, from 98.12722 to 98.59037.
            ' Point 10 therefore rises by 7/9 of that, which is 0.36023, and goes from 76.32117 to
            ' 76.6814. Other points change by amounts of the same size in this step. Point 12, for
            ' example, falls by 0.14657, from 99.60992 to 99.46335.
            .patron(12, 0, 1) = 99.46335
            .patron(13, 0, 1) = 99.48912
            .patron(14, 0, 1) = 100.1225
            .patron(15, 0, 1) = 96.44535
            ' Point 16 is at its highest here, at 101.3391, just above the 101.3302 of position 0.
            ' From this position it falls on every step up to position 30, where it reaches
            ' 86.46414, and then rises again to 86.73688 at position 31. It stays above 100
            ' through position 8, at 100.0974, and first goes below 100 at position 9, at
            ' 99.78634.
            .patron(16, 0, 1) = 101.3391
            .patron(17, 0, 1) = 94.09317
            .patron(18, 0, 1) = 95.02355
            .patron(19, 0, 1) = 98.96761
            .patron(20, 0, 1) = 97.81657
            .patron(21, 0, 1) = 96.5583
            .patron(22, 0, 1) = 98.93712
            .patron(23, 0, 1) = 98.56434
            .patron(24, 0, 1) = 99.15014
            .patron(25, 0, 1) = 93.54003
            .patron(26, 0, 1) = 92.88394
            .patron(27, 0, 1) = 95.87468
            .patron(28, 0, 1) = 99.34046
            .patron(29, 0, 1) = 96.38919
            ' Values tend to fall as the position grows, but not at every step. For point 30 under
            ' view 0 they go 94.94688, 95.43099, 94.69147 for positions 0, 1 and 2, so no cell can
            ' be worked out from its neighbours.
            .patron(30, 0, 1) = 95.43099

            '02 estribo inferior vertical
            .patron(10, 0, 2) = 76.8278
            .patron(11, 0, 2) = 98.77861
            .patron(12, 0, 2) = 99.74407
            .patron(13, 0, 2) = 99.48576
            .patron(14, 0, 2) = 100.0204
            ' Point 15 under view 0 falls on every step from position 0 to position 29, from
            ' 96.49888 down to 87.09548. It then turns up to 87.90199 at position 30 and ends at
            ' 88.8623 at position 36. Together with point 16, this is one of the few points whose
            ' view-0 values fall step by step over most of the range.
            .patron(15, 0, 2) = 96.34241
            .patron(16, 0, 2) = 101.2916
            .patron(17, 0, 2) = 94.02351
            .patron(18, 0, 2) = 94.88137
            .patron(19, 0, 2) = 98.70253
            ' Point 20 under view 0 falls on every step from position 0 to position 15, going from
            ' 97.95728 to 86.60533. The first rise is at position 16, to 86.69112, which is only
            ' 0.08579 higher. After that the values go up and down, and the lowest, 73.44938,
            ' comes at position 33.
            .patron(20, 0, 2) = 97.40569
            .patron(21, 0, 2) = 96.29919
            .patron(22, 0, 2) = 98.89098
            .patron(23, 0, 2) = 98.90818
            .patron(24, 0, 2) = 99.29416
            .patron(25, 0, 2) = 92.64523
            .patron(26, 0, 2) = 93.44382
            .patron(27, 0, 2) = 96.38078
            .patron(28, 0, 2) = 99.4626
            .patron(29, 0, 2) = 96.43227
            .patron(30, 0, 2) = 94.69147


            '03 estribo sup vertical
            .patron(10, 0, 3) = 75.97884
            .patron(11, 0, 3) = 97.68709
            .patron(12, 0, 3) = 99.67926
            .patron(13, 0, 3) = 99.39674
            .patron(14, 0, 3) = 99.97186
            .patron(15, 0, 3) = 96.23676
            .patron(16, 0, 3) = 101.2116
            .patron(17, 0, 3) = 93.82018
            .patron(18, 0, 3) = 94.60867
            .patron(19, 0, 3) = 98.2658
            .patron(20, 0, 3) = 96.76978
            .patron(21, 0, 3) = 95.90308
            .patron(22, 0, 3) = 98.8538
            .patron(23, 0, 3) = 99.27345
            .patron(24, 0, 3) = 99.3223
            .patron(25, 0, 3) = 91.71873
            .patron(26, 0, 3) = 94.21591
            .patron(27, 0, 3) = 96.21252
            .patron(28, 0, 3) = 99.40123
            .patron(29, 0, 3) = 97.17007
            .patron(30, 0, 3) = 93.74562

            '04 acercamiento mástil vertical
            .patron(10, 0, 4) = 76.55077
            .patron(11, 0, 4) = 98.42242
            .patron(12, 0, 4) = 99.5341
            .patron(13, 0, 4) = 99.2374
            .patron(14, 0, 4) = 99.85771
            .patron(15, 0, 4) = 96.00977
            .patron(16, 0, 4) = 101.0523
            .patron(17, 0, 4) = 93.54957
            .patron(18, 0, 4) = 94.31213
            .patron(19, 0, 4) = 97.68224
            .patron(20, 0, 4) = 95.88657
            .patron(21, 0, 4) = 95.35484
            .patron(22, 0, 4) = 98.80846
            .patron(23, 0, 4) = 99.51842
            .patron(24, 0, 4) = 99.16515
            .patron(25, 0, 4) = 91.88692
            .patron(26, 0, 4) = 94.26639
            .patron(27, 0, 4) = 96.51612
            .patron(28, 0, 4) = 99.00864
            .patron(29, 0, 4) = 96.33026
            ' Point 30 zigzags between positions 3 and 7 with 93.74562, 91.31408, 92.6226,
            ' 91.03854 and 91.42735. Each step alternates between down and up by between 0.39 and
            ' 2.44, so the order of two positions cannot be inferred from the order of their
            ' numbers, even within this narrow range.
            .patron(30, 0, 4) = 91.31408

            '05 conjunto cuerpo superior
            .patron(10, 0, 5) = 76.17509
            .patron(11, 0, 5) = 97.9394
            .patron(12, 0, 5) = 99.24124
            .patron(13, 0, 5) = 99.13581
            .patron(14, 0, 5) = 99.76943
            .patron(15, 0, 5) = 95.84776
            .patron(16, 0, 5) = 100.889
            .patron(17, 0, 5) = 93.21451
            .patron(18, 0, 5) = 93.91066
            .patron(19, 0, 5) = 96.9059
            .patron(20, 0, 5) = 94.79725
            .patron(21, 0, 5) = 94.72626
            .patron(22, 0, 5) = 98.65423
            .patron(23, 0, 5) = 99.3356
            .patron(24, 0, 5) = 98.79359
            .patron(25, 0, 5) = 92.73441
            .patron(26, 0, 5) = 93.71266
            .patron(27, 0, 5) = 96.48219
            ' This is point 28's highest value under view 0, at 99.88597. It comes right after a
            ' lower 99.00864 at position 4, and position 6 is almost as high at 99.85807. Point 28
            ' then falls much further than the earlier points do, down to 57.46067 at position 34.
            .patron(28, 0, 5) = 99.88597
            .patron(29, 0, 5) = 96.60841
            .patron(30, 0, 5) = 92.6226

            '06 estribos inferiores
            .patron(10, 0, 6) = 76.56861
            .patron(11, 0, 6) = 98.44536
            .patron(12, 0, 6) = 99.25867
            .patron(13, 0, 6) = 98.979
            .patron(14, 0, 6) = 99.56547
            .patron(15, 0, 6) = 95.6589
            .patron(16, 0, 6) = 100.6511
            .patron(17, 0, 6) = 92.85017
            .patron(18, 0, 6) = 93.44496
            .patron(19, 0, 6) = 96.0435
            .patron(20, 0, 6) = 93.59529
            .patron(21, 0, 6) = 94.05568
            .patron(22, 0, 6) = 98.30984
            .patron(23, 0, 6) = 98.74736
            .patron(24, 0, 6) = 98.43582
            .patron(25, 0, 6) = 93.03444
            .patron(26, 0, 6) = 93.58421
            .patron(27, 0, 6) = 95.06867
            .patron(28, 0, 6) = 99.85807
            .patron(29, 0, 6) = 96.80561
            .patron(30, 0, 6) = 91.03854

            '07 posición final de la prueba de la pericia
            .patron(10, 0, 7) = 76.1969
            .patron(11, 0, 7) = 97.96745
            .patron(12, 0, 7) = 99.16583
            .patron(13, 0, 7) = 98.77922
            .patron(14, 0, 7) = 99.41851
            .patron(15, 0, 7) = 95.42712
            .patron(16, 0, 7) = 100.3864
            .patron(17, 0, 7) = 92.40062
            .patron(18, 0, 7) = 92.91081
            .patron(19, 0, 7) = 95.02306
            .patron(20, 0, 7) = 92.30487
            .patron(21, 0, 7) = 93.35227
            .patron(22, 0, 7) = 97.67609
            .patron(23, 0, 7) = 97.7208
            .patron(24, 0, 7) = 98.12639
            .patron(25, 0, 7) = 92.36484
            .patron(26, 0, 7) = 94.21009
            .patron(27, 0, 7) = 94.13413
            .patron(28, 0, 7) = 98.01607
            .patron(29, 0, 7) = 95.31952
            .patron(30, 0, 7) = 91.42735

            '08 posición final de la prueba de la pericia con el mástil al máximo
            .patron(10, 0, 8) = 75.57021
            .patron(11, 0, 8) = 97.16171
            .patron(12, 0, 8) = 98.89945
            .patron(13, 0, 8) = 98.54546
            .patron(14, 0, 8) = 99.15774
            .patron(15, 0, 8) = 95.19089
            .patron(16, 0, 8) = 100.0974
            .patron(17, 0, 8) = 91.87735
            .patron(18, 0, 8) = 92.31142
            .patron(19, 0, 8) = 93.92702
            .patron(20, 0, 8) = 90.97345
            .patron(21, 0, 8) = 92.60537
            .patron(22, 0, 8) = 96.80764
            .patron(23, 0, 8) = 96.45118
            .patron(24, 0, 8) = 97.66721
            .patron(25, 0, 8) = 90.65092
            .patron(26, 0, 8) = 93.98396
            .patron(27, 0, 8) = 94.6304
            .patron(28, 0, 8) = 97.36027
            .patron(29, 0, 8) = 94.75585
            .patron(30, 0, 8) = 88.9211

            '09 izq/der posición final de la prueba de la pericia con el mástil al máximo
            .patron(10, 0, 9) = 75.83595
            .patron(11, 0, 9) = 97.50337
            .patron(12, 0, 9) = 98.65714
            .patron(13, 0, 9) = 98.32437
            .patron(14, 0, 9) = 98.96098
            .patron(15, 0, 9) = 94.9804
            .patron(16, 0, 9) = 99.78634
            .patron(17, 0, 9) = 91.30341
            .patron(18, 0, 9) = 91.75667
            ' Point 19 under view 0 falls on every step from position 0 to position 20, from
            ' 99.05405 to 85.08473. It rises slightly at position 21, to 85.12067. Its steps
            ' shrink as it goes: the drop from position 8 to 9 is 1.1113, while the drop from
            ' position 19 to 20 is only 0.06727.
            .patron(19, 0, 9) = 92.81572
            .patron(20, 0, 9) = 89.71824
            .patron(21, 0, 9) = 91.81762
            .patron(22, 0, 9) = 95.68973
            .patron(23, 0, 9) = 95.14558
            .patron(24, 0, 9) = 96.77802
            .patron(25, 0, 9) = 88.67965
            .patron(26, 0, 9) = 92.41954
            .patron(27, 0, 9) = 94.01067
            .patron(28, 0, 9) = 96.19032
            .patron(29, 0, 9) = 91.08635
            .patron(30, 0, 9) = 88.16599

            '10 prueba de pericia + estructura telescópica encajada + plataforma carga
            .patron(10, 0, 10) = 75.8198
            ' Block headings and the list at the top of the method are comments only. Which cell a
            ' line fills depends only on its three indexes, so a heading can be reworded without
            ' changing anything that is stored. To move a block's data to another position, the
            ' third index has to change on all 21 of its lines.
            .patron(11, 0, 10) = 97.4826
            .patron(12, 0, 10) = 98.4683
            .patron(13, 0, 10) = 98.11746
            .patron(14, 0, 10) = 98.64625
            .patron(15, 0, 10) = 94.71002
            .patron(16, 0, 10) = 99.47434
            .patron(17, 0, 10) = 90.73524
            .patron(18, 0, 10) = 91.15226
            .patron(19, 0, 10) = 91.56425
            .patron(20, 0, 10) = 88.52623
            .patron(21, 0, 10) = 90.97092
            .patron(22, 0, 10) = 94.4537
            .patron(23, 0, 10) = 94.03224
            .patron(24, 0, 10) = 95.56043
            .patron(25, 0, 10) = 88.21262
            .patron(26, 0, 10) = 89.96815
            .patron(27, 0, 10) = 91.33073
            .patron(28, 0, 10) = 92.56366
            .patron(29, 0, 10) = 90.31818
            ' Point 30 drops here to 81.8151, which is 6.35089 below the 88.16599 at position 9.
            ' At position 11 it recovers by 1.51653 to 83.33163. This is the first large step for
            ' point 30 under view 0. Before position 10 its steps stay within about 2.5.
            .patron(30, 0, 10) = 81.8151

            '11 prueba de pericia + estructura telescópica extendida + plataforma carga
            .patron(10, 0, 11) = 75.33127
            .patron(11, 0, 11) = 96.85449
            .patron(12, 0, 11) = 98.18788
            .patron(13, 0, 11) = 97.72921
            .patron(14, 0, 11) = 98.35326
            .patron(15, 0, 11) = 94.48243
            .patron(16, 0, 11) = 99.18129
            .patron(17, 0, 11) = 90.21776
            .patron(18, 0, 11) = 90.53046
            .patron(19, 0, 11) = 90.34151
            .patron(20, 0, 11) = 87.70218
            .patron(21, 0, 11) = 90.03886
            .patron(22, 0, 11) = 93.22218
            .patron(23, 0, 11) = 93.10175
            .patron(24, 0, 11) = 93.84046
            .patron(25, 0, 11) = 88.69016
            .patron(26, 0, 11) = 87.81033
            .patron(27, 0, 11) = 87.98199
            .patron(28, 0, 11) = 91.18852
            .patron(29, 0, 11) = 90.47545
            .patron(30, 0, 11) = 83.33163

            '12 posición de reparación
            .patron(10, 0, 12) = 74.91043
            .patron(11, 0, 12) = 96.31341
            .patron(12, 0, 12) = 97.90878
            .patron(13, 0, 12) = 97.49766
            .patron(14, 0, 12) = 98.00614
            .patron(15, 0, 12) = 94.32904
            .patron(16, 0, 12) = 98.86698
            .patron(17, 0, 12) = 89.63881
            .patron(18, 0, 12) = 89.90171
            .patron(19, 0, 12) = 89.1958
            .patron(20, 0, 12) = 87.0536
            .patron(21, 0, 12) = 89.03041
            .patron(22, 0, 12) = 92.01465
            .patron(23, 0, 12) = 92.24515
            .patron(24, 0, 12) = 91.57534
            .patron(25, 0, 12) = 88.63232
            .patron(26, 0, 12) = 86.95924
            .patron(27, 0, 12) = 87.99128
            .patron(28, 0, 12) = 92.00598
            .patron(29, 0, 12) = 85.89421
            .patron(30, 0, 12) = 82.35109

            '13 acerca mástil carga a la batería inferior
            .patron(10, 0, 13) = 75.28336
            .patron(11, 0, 13) = 96.7929
            .patron(12, 0, 13) = 98.03322
            .patron(13, 0, 13) = 97.2548
            .patron(14, 0, 13) = 97.67404
            .patron(15, 0, 13) = 94.06239
            .patron(16, 0, 13) = 98.5421
            .patron(17, 0, 13) = 89.09902
            .patron(18, 0, 13) = 89.2977
            .patron(19, 0, 13) = 88.0212
            .patron(20, 0, 13) = 86.702
            .patron(21, 0, 13) = 87.91702
            .patron(22, 0, 13) = 90.93126
            .patron(23, 0, 13) = 91.0645
            .patron(24, 0, 13) = 89.18006
            .patron(25, 0, 13) = 88.01495
            .patron(26, 0, 13) = 87.34673
            .patron(27, 0, 13) = 88.73782
            .patron(28, 0, 13) = 90.85966
            .patron(29, 0, 13) = 84.03138
            .patron(30, 0, 13) = 79.38148

            '14 siniestro: moto cortada en el accesorio 3
            .patron(10, 0, 14) = 74.72605
            .patron(11, 0, 14) = 96.07635
            .patron(12, 0, 14) = 97.52571
            .patron(13, 0, 14) = 96.72749
            .patron(14, 0, 14) = 97.22536
            .patron(15, 0, 14) = 93.77645
            .patron(16, 0, 14) = 98.2083
            .patron(17, 0, 14) = 88.62349
            .patron(18, 0, 14) = 88.6852
            .patron(19, 0, 14) = 87.102
            .patron(20, 0, 14) = 86.62838
            .patron(21, 0, 14) = 86.97273
            .patron(22, 0, 14) = 90.21061
            .patron(23, 0, 14) = 89.3395
            .patron(24, 0, 14) = 88.1467
            .patron(25, 0, 14) = 86.79306
            .patron(26, 0, 14) = 86.75735
            .patron(27, 0, 14) = 87.72126
            .patron(28, 0, 14) = 86.27496
            .patron(29, 0, 14) = 82.09138
            ' Point 30 falls to 68.4603 at position 14, which is 10.92118 below the 79.38148 at
            ' position 13. At position 15 it rises by 13.60065 to 82.06095. The step back up is
            ' larger than the step down, so at position 15 the value is higher than at both of the
            ' positions before it.
            .patron(30, 0, 14) = 68.4603

            '15 estructura telescópica extendida
            .patron(10, 0, 15) = 73.94414
            .patron(11, 0, 15) = 95.07103
            .patron(12, 0, 15) = 96.84305
            .patron(13, 0, 15) = 96.23008
            .patron(14, 0, 15) = 96.81741
            .patron(15, 0, 15) = 93.57597
            .patron(16, 0, 15) = 97.87052
            .patron(17, 0, 15) = 88.22747
            .patron(18, 0, 15) = 88.02277
            .patron(19, 0, 15) = 86.28246
            .patron(20, 0, 15) = 86.60533
            .patron(21, 0, 15) = 86.24522
            .patron(22, 0, 15) = 89.63762
            .patron(23, 0, 15) = 87.45632
            .patron(24, 0, 15) = 88.03595
            .patron(25, 0, 15) = 84.63155
            .patron(26, 0, 15) = 85.86703
            .patron(27, 0, 15) = 85.15803
            .patron(28, 0, 15) = 81.06973
            .patron(29, 0, 15) = 84.28685
            .patron(30, 0, 15) = 82.06095

            '16 estructura telescópica recogida
            .patron(10, 0, 16) = 73.83028
            .patron(11, 0, 16) = 94.92464
            .patron(12, 0, 16) = 96.41454
            .patron(13, 0, 16) = 95.78128
            .patron(14, 0, 16) = 96.27012
            .patron(15, 0, 16) = 93.31422
            .patron(16, 0, 16) = 97.51603
            .patron(17, 0, 16) = 87.96795
            .patron(18, 0, 16) = 87.38596
            .patron(19, 0, 16) = 85.76276
            .patron(20, 0, 16) = 86.69112
            .patron(21, 0, 16) = 86.04953
            .patron(22, 0, 16) = 89.35902
            .patron(23, 0, 16) = 85.43614
            .patron(24, 0, 16) = 87.99729
            ' Point 25 goes 79.65029, 72.98455 and 77.15212 over positions 16, 17 and 18. That is
            ' a drop of 6.66574 followed by a rise of 4.16757. Position 17 is the only position of
            ' these three that has a heading naming it as a sum, but the stored number is a
            ' literal like all the others and is not computed from any other cell.
            .patron(25, 0, 16) = 79.65029
            .patron(26, 0, 16) = 84.35295
            .patron(27, 0, 16) = 82.45242
            .patron(28, 0, 16) = 79.79905
            .patron(29, 0, 16) = 82.35068
            .patron(30, 0, 16) = 75.47282

            '17 suma 5 y 6
            .patron(10, 0, 17) = 73.98811
            .patron(11, 0, 17) = 95.12756
            .patron(12, 0, 17) = 96.22547
            .patron(13, 0, 17) = 95.55659
            .patron(14, 0, 17) = 95.75496
            .patron(15, 0, 17) = 92.98352
            .patron(16, 0, 17) = 97.1081
            .patron(17, 0, 17) = 87.74069
            .patron(18, 0, 17) = 86.83569
            .patron(19, 0, 17) = 85.46124
            .patron(20, 0, 17) = 86.72653
            .patron(21, 0, 17) = 86.11721
            .patron(22, 0, 17) = 89.0668
            .patron(23, 0, 17) = 83.9859
            .patron(24, 0, 17) = 87.70158
            .patron(25, 0, 17) = 72.98455
            .patron(26, 0, 17) = 80.50648
            .patron(27, 0, 17) = 82.79369
            .patron(28, 0, 17) = 80.48483
            .patron(29, 0, 17) = 72.91551
            .patron(30, 0, 17) = 76.45726

            ' 18 agujero inferior sobre el puente
            .patron(10, 0, 18) = 73.70114
            .patron(11, 0, 18) = 94.75861
            .patron(12, 0, 18) = 95.85718
            .patron(13, 0, 18) = 95.05859
            .patron(14, 0, 18) = 95.26463
            .patron(15, 0, 18) = 92.6362
            .patron(16, 0, 18) = 96.6808
            .patron(17, 0, 18) = 87.53543
            .patron(18, 0, 18) = 86.22283
            .patron(19, 0, 18) = 85.25515
            .patron(20, 0, 18) = 86.59851
            .patron(21, 0, 18) = 86.0466
            .patron(22, 0, 18) = 88.46726
            .patron(23, 0, 18) = 83.22144
            .patron(24, 0, 18) = 86.94329
            .patron(25, 0, 18) = 77.15212
            .patron(26, 0, 18) = 76.96038
            .patron(27, 0, 18) = 81.84216
            .patron(28, 0, 18) = 75.20879
            .patron(29, 0, 18) = 79.49646
            .patron(30, 0, 18) = 78.19791

            ' 19 bisagra superior
            .patron(10, 0, 19) = 73.15359
            .patron(11, 0, 19) = 94.05462
            .patron(12, 0, 19) = 95.5258
            .patron(13, 0, 19) = 94.62345
            .patron(14, 0, 19) = 94.61299
            .patron(15, 0, 19) = 92.1906
            .patron(16, 0, 19) = 96.19253
            .patron(17, 0, 19) = 87.42846
            .patron(18, 0, 19) = 85.67739
            .patron(19, 0, 19) = 85.152
            .patron(20, 0, 19) = 86.44425
            .patron(21, 0, 19) = 85.66277
            .patron(22, 0, 19) = 87.53876
            .patron(23, 0, 19) = 84.00448
            .patron(24, 0, 19) = 85.49377
            .patron(25, 0, 19) = 80.08782
            .patron(26, 0, 19) = 77.65318
            .patron(27, 0, 19) = 79.09142
            ' Point 28 dips to 69.32642 here. This is 5.88237 below the 75.20879 at position 18
            ' and 8.57611 below the 77.90253 at position 20, so the dip is deeper on the side that
            ' follows it.
            .patron(28, 0, 19) = 69.32642
            .patron(29, 0, 19) = 76.31582
            .patron(30, 0, 19) = 75.32896

            ' 20 bisagra inferior
            .patron(10, 0, 20) = 73.72115
            .patron(11, 0, 20) = 94.78433
            .patron(12, 0, 20) = 95.63213
            .patron(13, 0, 20) = 94.36544
            .patron(14, 0, 20) = 93.81964
            .patron(15, 0, 20) = 91.71487
            .patron(16, 0, 20) = 95.63847
            .patron(17, 0, 20) = 87.23895
            .patron(18, 0, 20) = 85.26768
            .patron(19, 0, 20) = 85.08473
            .patron(20, 0, 20) = 85.99812
            .patron(21, 0, 20) = 84.97019
            .patron(22, 0, 20) = 86.12346
            .patron(23, 0, 20) = 85.76283
            .patron(24, 0, 20) = 82.22443
            .patron(25, 0, 20) = 81.4624
            .patron(26, 0, 20) = 79.5281
            .patron(27, 0, 20) = 75.87289
            .patron(28, 0, 20) = 77.90253
            .patron(29, 0, 20) = 67.92718
            .patron(30, 0, 20) = 77.82065

            ' 21 puente
            .patron(10, 0, 21) = 72.26524
            .patron(11, 0, 21) = 92.91245
            .patron(12, 0, 21) = 94.54852
            .patron(13, 0, 21) = 93.86105
            .patron(14, 0, 21) = 93.14596
            .patron(15, 0, 21) = 91.21825
            .patron(16, 0, 21) = 94.97875
            .patron(17, 0, 21) = 86.93002
            .patron(18, 0, 21) = 84.77927
            .patron(19, 0, 21) = 85.12067
            .patron(20, 0, 21) = 85.29404
            .patron(21, 0, 21) = 84.03799
            .patron(22, 0, 21) = 84.11132
            .patron(23, 0, 21) = 86.74592
            ' Point 24 under view 0 dips to 74.60573 at position 21. The value at position 20 is
            ' 82.22443 and the value at position 22 is 77.23094, so this is a drop of 7.6187
            ' followed by a recovery of only 2.62521.
            .patron(24, 0, 21) = 74.60573
            .patron(25, 0, 21) = 81.03358
            .patron(26, 0, 21) = 78.30318
            .patron(27, 0, 21) = 77.11815
            .patron(28, 0, 21) = 75.26366
            .patron(29, 0, 21) = 77.34584
            .patron(30, 0, 21) = 74.93806

            '22 barra ala bisagras
            .patron(10, 0, 22) = 72.99662
            .patron(11, 0, 22) = 93.8528
            .patron(12, 0, 22) = 94.23544
            .patron(13, 0, 22) = 93.19057
            .patron(14, 0, 22) = 92.49479
            .patron(15, 0, 22) = 90.58394
            .patron(16, 0, 22) = 94.18109
            .patron(17, 0, 22) = 86.45565
            .patron(18, 0, 22) = 84.46922
            .patron(19, 0, 22) = 85.18687
            .patron(20, 0, 22) = 84.14498
            .patron(21, 0, 22) = 82.99779
            .patron(22, 0, 22) = 81.48664
            .patron(23, 0, 22) = 86.22688
            .patron(24, 0, 22) = 77.23094
            .patron(25, 0, 22) = 77.50735
            .patron(26, 0, 22) = 74.34795
            .patron(27, 0, 22) = 77.67933
            .patron(28, 0, 22) = 67.50488
            ' Point 29 falls here to 56.83744. This is 20.5084 below position 21's 77.34584 and
            ' 18.36656 below position 23's 75.204. Even so, it is not point 29's lowest view-0
            ' value, which is 53.5845 at position 36.
            .patron(29, 0, 22) = 56.83744
            .patron(30, 0, 22) = 75.93826

            '23  enganche plataforma de carga
            .patron(10, 0, 23) = 71.53252
            .patron(11, 0, 23) = 91.97039
            .patron(12, 0, 23) = 94.0582
            .patron(13, 0, 23) = 93.15047
            .patron(14, 0, 23) = 91.78728
            .patron(15, 0, 23) = 90.04887
            .patron(16, 0, 23) = 93.3391
            .patron(17, 0, 23) = 85.86932
            .patron(18, 0, 23) = 83.96901
            .patron(19, 0, 23) = 85.32095
            .patron(20, 0, 23) = 82.52997
            .patron(21, 0, 23) = 82.2653
            .patron(22, 0, 23) = 77.99298
            .patron(23, 0, 23) = 84.37536
            .patron(24, 0, 23) = 82.43434
            ' Point 25 dips to 65.11202 at position 23. That is 12.39533 below the 77.50735 at
            ' position 22, and position 24 recovers only 4.86446, to 69.97648. Position 25 then
            ' rises further, to 75.86317.
            .patron(25, 0, 23) = 65.11202
            .patron(26, 0, 23) = 71.16066
            .patron(27, 0, 23) = 73.53149
            .patron(28, 0, 23) = 76.36326
            .patron(29, 0, 23) = 75.204
            .patron(30, 0, 23) = 74.80241

            '24 bisagras izq/der, derecha e izquierda
            .patron(10, 0, 24) = 72.89941
            .patron(11, 0, 24) = 93.72782
            .patron(12, 0, 24) = 93.76651
            .patron(13, 0, 24) = 92.90448
            .patron(14, 0, 24) = 90.99724
            .patron(15, 0, 24) = 89.2931
            .patron(16, 0, 24) = 92.31821
            .patron(17, 0, 24) = 85.10941
            .patron(18, 0, 24) = 83.53876
            .patron(19, 0, 24) = 85.5406
            .patron(20, 0, 24) = 80.63441
            .patron(21, 0, 24) = 81.65518
            .patron(22, 0, 24) = 75.85776
            .patron(23, 0, 24) = 81.47298
            .patron(24, 0, 24) = 83.53011
            .patron(25, 0, 24) = 69.97648
            .patron(26, 0, 24) = 74.3783
            .patron(27, 0, 24) = 71.63065
            .patron(28, 0, 24) = 71.64414
            .patron(29, 0, 24) = 67.23408
            .patron(30, 0, 24) = 74.21447

            '25
            .patron(10, 0, 25) = 72.16674
            ' From position 25 on, the blocks under view 0 carry only their number as a heading.
            ' The named list at the top stops at 24. Each block still writes the same 21 points,
            ' 10 to 30.
            .patron(11, 0, 25) = 92.7858
            .patron(12, 0, 25) = 93.572
            .patron(13, 0, 25) = 92.60099
            .patron(14, 0, 25) = 90.34988
            .patron(15, 0, 25) = 88.83289
            .patron(16, 0, 25) = 91.15408
            .patron(17, 0, 25) = 84.00552
            .patron(18, 0, 25) = 82.875
            .patron(19, 0, 25) = 85.52082
            .patron(20, 0, 25) = 79.15089
            .patron(21, 0, 25) = 80.6869
            .patron(22, 0, 25) = 78.55363
            .patron(23, 0, 25) = 78.2588
            .patron(24, 0, 25) = 82.60975
            .patron(25, 0, 25) = 75.86317
            .patron(26, 0, 25) = 76.19253
            .patron(27, 0, 25) = 74.02702
            .patron(28, 0, 25) = 68.24696
            .patron(29, 0, 25) = 70.60744
            .patron(30, 0, 25) = 73.16174

            '26
            .patron(10, 0, 26) = 71.94591
            .patron(11, 0, 26) = 92.50188
            .patron(12, 0, 26) = 93.53146
            .patron(13, 0, 26) = 92.44324
            .patron(14, 0, 26) = 89.95932
            .patron(15, 0, 26) = 88.31435
            .patron(16, 0, 26) = 89.93128
            .patron(17, 0, 26) = 82.55897
            .patron(18, 0, 26) = 82.10764
            .patron(19, 0, 26) = 85.37431
            .patron(20, 0, 26) = 79.54069
            .patron(21, 0, 26) = 78.92272
            .patron(22, 0, 26) = 81.17793
            .patron(23, 0, 26) = 74.37439
            .patron(24, 0, 26) = 80.8439
            .patron(25, 0, 26) = 76.99323
            .patron(26, 0, 26) = 73.26233
            .patron(27, 0, 26) = 73.32872
            .patron(28, 0, 26) = 74.2743
            .patron(29, 0, 26) = 68.71905
            .patron(30, 0, 26) = 68.43359

            '27
            .patron(10, 0, 27) = 71.96998
            .patron(11, 0, 27) = 92.53283
            .patron(12, 0, 27) = 93.26142
            .patron(13, 0, 27) = 92.4127
            .patron(14, 0, 27) = 89.38383
            .patron(15, 0, 27) = 87.91064
            .patron(16, 0, 27) = 88.66146
            .patron(17, 0, 27) = 80.58966
            .patron(18, 0, 27) = 80.97588
            .patron(19, 0, 27) = 84.92703
            .patron(20, 0, 27) = 80.6646
            .patron(21, 0, 27) = 76.67418
            .patron(22, 0, 27) = 82.07552
            .patron(23, 0, 27) = 76.05354
            .patron(24, 0, 27) = 78.48226
            .patron(25, 0, 27) = 74.68505
            .patron(26, 0, 27) = 70.46437
            .patron(27, 0, 27) = 70.79422
            .patron(28, 0, 27) = 68.99189
            .patron(29, 0, 27) = 61.71493
            .patron(30, 0, 27) = 68.18945

            '28
            .patron(10, 0, 28) = 71.12266
            .patron(11, 0, 28) = 91.44341
            .patron(12, 0, 28) = 93.06187
            .patron(13, 0, 28) = 91.97058
            .patron(14, 0, 28) = 89.30482
            .patron(15, 0, 28) = 87.57108
            .patron(16, 0, 28) = 87.39635
            .patron(17, 0, 28) = 78.09281
            .patron(18, 0, 28) = 79.62212
            .patron(19, 0, 28) = 83.93241
            .patron(20, 0, 28) = 81.39933
            .patron(21, 0, 28) = 75.69409
            .patron(22, 0, 28) = 81.44333
            .patron(23, 0, 28) = 80.05936
            .patron(24, 0, 28) = 74.4263
            .patron(25, 0, 28) = 71.07799
            .patron(26, 0, 28) = 66.78355
            .patron(27, 0, 28) = 70.96398
            .patron(28, 0, 28) = 65.51249
            .patron(29, 0, 28) = 68.10333
            .patron(30, 0, 28) = 62.48212

            '29
            .patron(10, 0, 29) = 71.04262
            .patron(11, 0, 29) = 91.34051
            .patron(12, 0, 29) = 94.07993
            .patron(13, 0, 29) = 92.54147
            .patron(14, 0, 29) = 89.46085
            .patron(15, 0, 29) = 87.09548
            .patron(16, 0, 29) = 86.79698
            .patron(17, 0, 29) = 73.27571
            .patron(18, 0, 29) = 75.62847
            .patron(19, 0, 29) = 82.46163
            .patron(20, 0, 29) = 81.0223
            .patron(21, 0, 29) = 76.76929
            .patron(22, 0, 29) = 80.64132
            .patron(23, 0, 29) = 80.86222
            .patron(24, 0, 29) = 75.27367
            .patron(25, 0, 29) = 71.18851
            .patron(26, 0, 29) = 70.91018
            .patron(27, 0, 29) = 70.89645
            .patron(28, 0, 29) = 70.80225
            .patron(29, 0, 29) = 59.90862
            .patron(30, 0, 29) = 60.33366

            '30
            .patron(10, 0, 30) = 70.40277
            .patron(11, 0, 30) = 90.51785
            .patron(12, 0, 30) = 92.89931
            .patron(13, 0, 30) = 92.10785
            .patron(14, 0, 30) = 89.43295
            .patron(15, 0, 30) = 87.90199
            .patron(16, 0, 30) = 86.46414
            ' Point 17 reaches its lowest view-0 value here, at 72.75165. It then climbs on every
            ' step to 81.91139 at position 36, a rise of 9.15974 over six positions. For this
            ' point, the last blocks of view 0 are higher than the ones in the middle.
            .patron(17, 0, 30) = 72.75165
            .patron(18, 0, 30) = 74.5064
            .patron(19, 0, 30) = 80.18739
            .patron(20, 0, 30) = 80.31997
            .patron(21, 0, 30) = 77.5536
            .patron(22, 0, 30) = 81.01866
            .patron(23, 0, 30) = 79.71252
            .patron(24, 0, 30) = 76.17151
            .patron(25, 0, 30) = 67.12167
            .patron(26, 0, 30) = 74.32731
            .patron(27, 0, 30) = 72.05219
            .patron(28, 0, 30) = 69.37655
            .patron(29, 0, 30) = 62.88595
            ' Point 30 falls by 13.82017 over three steps, from 68.18945 at position 27 through
            ' 62.48212 and 60.33366 down to 54.36928 at this position. Its later values stay in
            ' the 43 to 56 range up to the end of view 0.
            .patron(30, 0, 30) = 54.36928

            '31
            .patron(10, 0, 31) = 71.56276
            .patron(11, 0, 31) = 92.00926
            .patron(12, 0, 31) = 93.00687
            .patron(13, 0, 31) = 92.16547
            .patron(14, 0, 31) = 89.85818
            .patron(15, 0, 31) = 87.80882
            .patron(16, 0, 31) = 86.73688
            .patron(17, 0, 31) = 73.91797
            .patron(18, 0, 31) = 70.38503
            .patron(19, 0, 31) = 77.68959
            .patron(20, 0, 31) = 78.0348
            .patron(21, 0, 31) = 76.80284
            .patron(22, 0, 31) = 81.4076
            .patron(23, 0, 31) = 79.28368
            .patron(24, 0, 31) = 73.33492
            .patron(25, 0, 31) = 70.17637
            .patron(26, 0, 31) = 70.78839
            .patron(27, 0, 31) = 72.28272
            .patron(28, 0, 31) = 71.88149
            .patron(29, 0, 31) = 66.98596
            .patron(30, 0, 31) = 53.28542

            '32
            .patron(10, 0, 32) = 71.18207
            .patron(11, 0, 32) = 91.5198
            .patron(12, 0, 32) = 92.93766
            .patron(13, 0, 32) = 92.29704
            .patron(14, 0, 32) = 89.91807
            .patron(15, 0, 32) = 88.48544
            .patron(16, 0, 32) = 87.27689
            .patron(17, 0, 32) = 76.72682
            ' Point 18 reaches its lowest view-0 value here, at 64.27557. This is 6.10946 below
            ' the 70.38503 at position 31 and 1.97618 below the 66.25175 at position 33. The next
            ' positions climb back to 70.34747, 72.45101 and 73.49223.
            .patron(18, 0, 32) = 64.27557
            .patron(19, 0, 32) = 75.26295
            .patron(20, 0, 32) = 74.71232
            .patron(21, 0, 32) = 74.06792
            .patron(22, 0, 32) = 80.62255
            .patron(23, 0, 32) = 80.15609
            .patron(24, 0, 32) = 74.51567
            .patron(25, 0, 32) = 67.17429
            .patron(26, 0, 32) = 70.17747
            .patron(27, 0, 32) = 68.87723
            .patron(28, 0, 32) = 67.48103
            .patron(29, 0, 32) = 66.20125
            .patron(30, 0, 32) = 55.89861

            '33
            .patron(10, 0, 33) = 71.57043
            .patron(11, 0, 33) = 92.01913
            .patron(12, 0, 33) = 93.06046
            .patron(13, 0, 33) = 92.29819
            .patron(14, 0, 33) = 90.14284
            .patron(15, 0, 33) = 88.67715
            .patron(16, 0, 33) = 87.97931
            .patron(17, 0, 33) = 78.99479
            .patron(18, 0, 33) = 66.25175
            .patron(19, 0, 33) = 76.11158
            .patron(20, 0, 33) = 73.44938
            .patron(21, 0, 33) = 68.30702
            .patron(22, 0, 33) = 77.33667
            .patron(23, 0, 33) = 78.29217
            .patron(24, 0, 33) = 75.94827
            .patron(25, 0, 33) = 69.69034
            .patron(26, 0, 33) = 69.28456
            .patron(27, 0, 33) = 70.16999
            .patron(28, 0, 33) = 67.78539
            .patron(29, 0, 33) = 66.45548
            .patron(30, 0, 33) = 56.54036

            '34
            .patron(10, 0, 34) = 70.86973
            .patron(11, 0, 34) = 91.11822
            .patron(12, 0, 34) = 93.36628
            .patron(13, 0, 34) = 92.14345
            .patron(14, 0, 34) = 90.64146
            .patron(15, 0, 34) = 88.94508
            .patron(16, 0, 34) = 88.59434
            .patron(17, 0, 34) = 80.37508
            .patron(18, 0, 34) = 70.34747
            .patron(19, 0, 34) = 78.28351
            .patron(20, 0, 34) = 75.43947
            .patron(21, 0, 34) = 67.70965
            .patron(22, 0, 34) = 72.05136
            .patron(23, 0, 34) = 72.40484
            .patron(24, 0, 34) = 70.47069
            .patron(25, 0, 34) = 68.41936
            .patron(26, 0, 34) = 68.44452
            .patron(27, 0, 34) = 65.92841
            ' Position 34 holds the lowest view-0 value of six points: 21 at 67.70965, 22 at
            ' 72.05136, 23 at 72.40484, 24 at 70.47069, 28 at 57.46067 and 30 at 43.41883. The
            ' lowest values of the other points fall at other positions, between 28 and 36, so no
            ' single block is the lowest for every point.
            .patron(28, 0, 34) = 57.46067
            .patron(29, 0, 34) = 59.04692
            ' This is the lowest value under view 0, at 43.41883. The next position gives point 30
            ' the value 53.75361 again, which is another case of the table not falling steadily.
            .patron(30, 0, 34) = 43.41883

            '35
            .patron(10, 0, 35) = 71.92467
            .patron(11, 0, 35) = 92.47459
            ' Point 12 reaches its lowest view-0 value here, at 92.40738. Its highest, 99.74407 at
            ' position 2, is only 7.33669 above it. Position 35 is also where points 13, 25, 26
            ' and 27 reach their lowest view-0 values.
            .patron(12, 0, 35) = 92.40738
            .patron(13, 0, 35) = 92.10275
            .patron(14, 0, 35) = 90.38448
            .patron(15, 0, 35) = 88.88426
            .patron(16, 0, 35) = 88.9729
            .patron(17, 0, 35) = 81.27992
            .patron(18, 0, 35) = 72.45101
            .patron(19, 0, 35) = 79.99425
            .patron(20, 0, 35) = 77.69714
            .patron(21, 0, 35) = 73.36797
            .patron(22, 0, 35) = 74.07307
            .patron(23, 0, 35) = 74.44119
            .patron(24, 0, 35) = 70.91496
            ' Point 25 reaches its lowest view-0 value here, at 57.9617. That is 35.59188 below
            ' its 93.55358 at position 0, against the 7.33669 spread of point 12. The point that
            ' moves most sets how much a whole block can differ from position 0.
            .patron(25, 0, 35) = 57.9617
            .patron(26, 0, 35) = 59.34991
            .patron(27, 0, 35) = 64.96471
            .patron(28, 0, 35) = 67.63309
            .patron(29, 0, 35) = 62.54297
            .patron(30, 0, 35) = 53.75361

            '36
            .patron(10, 0, 36) = 71.20925
            .patron(11, 0, 36) = 91.55476
            ' A literal with fewer digits, such as 93.2, stands for the same number with trailing
            ' zeros dropped: VB parses 93.2 and 93.20000 to the same Double. None of the literals
            ' has a type suffix, so each is a Double and is converted to patron's element type
            ' when it is stored.
            .patron(12, 0, 36) = 93.2
            .patron(13, 0, 36) = 92.22207
            .patron(14, 0, 36) = 90.59251
            .patron(15, 0, 36) = 88.8623
            .patron(16, 0, 36) = 89.16458
            .patron(17, 0, 36) = 81.91139
            .patron(18, 0, 36) = 73.49223
            .patron(19, 0, 36) = 80.63217
            .patron(20, 0, 36) = 78.87037
            .patron(21, 0, 36) = 75.2074
            .patron(22, 0, 36) = 77.51744
            .patron(23, 0, 36) = 77.97399
            .patron(24, 0, 36) = 75.21874
            .patron(25, 0, 36) = 70.22076
            .patron(26, 0, 36) = 65.38934
            .patron(27, 0, 36) = 65.63707
            .patron(28, 0, 36) = 62.54485
            ' With this line view 0 is complete, at 21 points × 37 positions = 777 cells, which is
            ' half of the 1554. This value, 53.5845, is also point 29's lowest under view 0.
            .patron(29, 0, 36) = 53.5845
            .patron(30, 0, 36) = 55.8723

            '10 18 0
            .patron(10, 18, 0) = 76.01513
            ' View 18 starts here. The same 37 positions and the same 21 points repeat. The
            ' headings "10 18 k" read as first point, view, position. Views 1 to 17 are never set
            ' in this method. Each cell is assigned exactly once, so the order of the lines has no
            ' effect on the result.
            .patron(11, 18, 0) = 97.73374
            ' The 7/9 tie also holds between the two views. At position 0, point 11 is 0.39348
            ' lower under view 18 (98.12722 against 97.73374). Point 10 is lower by 0.39348 × 7 /
            ' 9 ≈ 0.30604, which turns 76.32117 into 76.01513.
            .patron(12, 18, 0) = 100.0728
            .patron(13, 18, 0) = 99.04816
            .patron(14, 18, 0) = 95.23971
            ' Point 15 is above 100 under view 18 at positions 0, 1 and 2, with 100.75, 100.9127
            ' and 100.425, and drops to 99.27281 at position 3. Under view 0 the same point never
            ' goes above 96.49888, so at position 0 the two views differ by 4.25112.
            .patron(15, 18, 0) = 100.75
            .patron(16, 18, 0) = 100.1591
            ' Point 17 is above 100 under view 18 at each of positions 0 to 4, from 100.607 to
            ' 100.2705, and first goes below 100 at position 5, at 99.74859. Under view 0,
            ' position 0 gives it only 94.11273, which is 6.49427 lower.
            .patron(17, 18, 0) = 100.607
            .patron(18, 18, 0) = 99.15154
            .patron(19, 18, 0) = 100.6725
            .patron(20, 18, 0) = 98.58739
            .patron(21, 18, 0) = 98.73919
            .patron(22, 18, 0) = 97.18936
            .patron(23, 18, 0) = 98.83706
            ' For the same point and position, the two views can differ by several points. Point
            ' 24 at position 0 is 99.072 under view 0 and 103.6766 under view 18.
            .patron(24, 18, 0) = 103.6766
            .patron(25, 18, 0) = 101.7372
            .patron(26, 18, 0) = 99.13328
            .patron(27, 18, 0) = 96.55032
            .patron(28, 18, 0) = 97.51685
            .patron(29, 18, 0) = 98.24305
            .patron(30, 18, 0) = 89.0952

            '10 18 1
            .patron(10, 18, 1) = 75.90591
            .patron(11, 18, 1) = 97.59332
            .patron(12, 18, 1) = 100.2269
            .patron(13, 18, 1) = 99.2217
            .patron(14, 18, 1) = 95.49809
            .patron(15, 18, 1) = 100.9127
            .patron(16, 18, 1) = 100.524
            .patron(17, 18, 1) = 100.7995
            .patron(18, 18, 1) = 99.04516
            .patron(19, 18, 1) = 100.8916
            .patron(20, 18, 1) = 98.02779
            .patron(21, 18, 1) = 98.90861
            .patron(22, 18, 1) = 98.68172
            .patron(23, 18, 1) = 98.40115
            .patron(24, 18, 1) = 103.453
            .patron(25, 18, 1) = 98.34997
            .patron(26, 18, 1) = 97.58257
            .patron(27, 18, 1) = 96.39221
            .patron(28, 18, 1) = 99.50793
            .patron(29, 18, 1) = 101.5367
            .patron(30, 18, 1) = 96.41176

            '10 18 2
            .patron(10, 18, 2) = 75.98457
            .patron(11, 18, 2) = 97.69445
            .patron(12, 18, 2) = 100.0408
            .patron(13, 18, 2) = 98.97359
            .patron(14, 18, 2) = 94.90693
            .patron(15, 18, 2) = 100.425
            .patron(16, 18, 2) = 100.1761
            ' Position 2 under view 18 has eight cells above 100: points 12, 15, 16, 17, 19, 24,
            ' 25 and 26. The highest of these is 104.4323 at point 24. The other 13 points in this
            ' block lie between 85.89709 and 99.39233.
            .patron(17, 18, 2) = 100.7437
            .patron(18, 18, 2) = 99.39233
            .patron(19, 18, 2) = 100.913
            .patron(20, 18, 2) = 95.75403
            .patron(21, 18, 2) = 94.58789
            .patron(22, 18, 2) = 93.97366
            .patron(23, 18, 2) = 97.62823
            ' This is the highest value in the method, at 104.4323.
            .patron(24, 18, 2) = 104.4323
            .patron(25, 18, 2) = 101.5144
            .patron(26, 18, 2) = 100.742
            .patron(27, 18, 2) = 98.14285
            .patron(28, 18, 2) = 98.02203
            .patron(29, 18, 2) = 97.17204
            .patron(30, 18, 2) = 85.89709

            '10 18 3
            .patron(10, 18, 3) = 75.53451
            .patron(11, 18, 3) = 97.1158
            .patron(12, 18, 3) = 99.88267
            .patron(13, 18, 3) = 98.47523
            .patron(14, 18, 3) = 93.51678
            .patron(15, 18, 3) = 99.27281
            .patron(16, 18, 3) = 99.28138
            .patron(17, 18, 3) = 100.5615
            .patron(18, 18, 3) = 99.62537
            .patron(19, 18, 3) = 100.1126
            .patron(20, 18, 3) = 97.08126
            .patron(21, 18, 3) = 94.12293
            .patron(22, 18, 3) = 93.01717
            .patron(23, 18, 3) = 95.91284
            .patron(24, 18, 3) = 102.2517
            .patron(25, 18, 3) = 99.94436
            .patron(26, 18, 3) = 100.5971
            .patron(27, 18, 3) = 97.32124
            ' Point 28 reaches its highest view-18 value here, at 101.6562. This is 3.63417 above
            ' position 2's 98.02203 and 6.09894 above position 4's 95.55726. Under view 0 the same
            ' point never goes above 99.88597.
            .patron(28, 18, 3) = 101.6562
            .patron(29, 18, 3) = 101.2152
            .patron(30, 18, 3) = 95.29098

            '10 18 4
            .patron(10, 18, 4) = 75.00697
            .patron(11, 18, 4) = 96.43753
            .patron(12, 18, 4) = 99.03722
            .patron(13, 18, 4) = 97.20688
            .patron(14, 18, 4) = 90.6415
            .patron(15, 18, 4) = 97.42987
            .patron(16, 18, 4) = 98.18799
            .patron(17, 18, 4) = 100.2705
            .patron(18, 18, 4) = 98.89366
            .patron(19, 18, 4) = 97.52624
            .patron(20, 18, 4) = 97.07693
            .patron(21, 18, 4) = 95.36605
            .patron(22, 18, 4) = 95.72368
            .patron(23, 18, 4) = 91.88495
            .patron(24, 18, 4) = 98.94194
            .patron(25, 18, 4) = 97.77391
            .patron(26, 18, 4) = 95.05475
            .patron(27, 18, 4) = 95.12435
            .patron(28, 18, 4) = 95.55726
            .patron(29, 18, 4) = 101.2276
            ' Point 30 drops here to 67.33765. That is 27.95333 below position 3's 95.29098, and
            ' position 5 rises back by 19.62988 to 86.96753. Steps of this size under view 18
            ' already come in the first few positions, while under view 0 the early steps stay
            ' within a few units.
            .patron(30, 18, 4) = 67.33765

            '10 18 5
            .patron(10, 18, 5) = 74.46233
            .patron(11, 18, 5) = 95.73728
            .patron(12, 18, 5) = 98.36371
            .patron(13, 18, 5) = 95.66899
            .patron(14, 18, 5) = 85.98143
            .patron(15, 18, 5) = 94.54755
            .patron(16, 18, 5) = 97.30418
            .patron(17, 18, 5) = 99.74859
            .patron(18, 18, 5) = 96.56156
            .patron(19, 18, 5) = 93.28057
            .patron(20, 18, 5) = 94.99238
            .patron(21, 18, 5) = 92.28368
            .patron(22, 18, 5) = 92.27443
            ' Point 23 dips to 80.38117 at position 5. This is 11.50378 below the 91.88495 at
            ' position 4, and position 6 climbs back by 9.1961 to 89.57727.
            .patron(23, 18, 5) = 80.38117
            .patron(24, 18, 5) = 92.80067
            .patron(25, 18, 5) = 94.86724
            .patron(26, 18, 5) = 80.58481
            .patron(27, 18, 5) = 91.80946
            .patron(28, 18, 5) = 80.77211
            .patron(29, 18, 5) = 88.62275
            .patron(30, 18, 5) = 86.96753

            '10 18 6
            .patron(10, 18, 6) = 73.85748
            .patron(11, 18, 6) = 94.95961
            .patron(12, 18, 6) = 97.52531
            .patron(13, 18, 6) = 93.51427
            ' Point 14 falls to 74.98777 here, 10.99366 below the 85.98143 at position 5. It then
            ' climbs on every step through 81.00964, 87.09872, 89.63903, 91.0015 and 91.63701 to
            ' 91.68162 at position 12. Point 14 under view 18 thus recovers to above its
            ' position-5 value within four positions.
            .patron(14, 18, 6) = 74.98777
            .patron(15, 18, 6) = 90.24859
            .patron(16, 18, 6) = 96.86101
            .patron(17, 18, 6) = 98.64489
            .patron(18, 18, 6) = 92.00141
            .patron(19, 18, 6) = 91.51522
            .patron(20, 18, 6) = 91.94802
            .patron(21, 18, 6) = 82.06833
            .patron(22, 18, 6) = 87.40821
            .patron(23, 18, 6) = 89.57727
            .patron(24, 18, 6) = 86.64635
            .patron(25, 18, 6) = 92.15884
            .patron(26, 18, 6) = 91.92886
            .patron(27, 18, 6) = 81.14201
            .patron(28, 18, 6) = 87.07671
            .patron(29, 18, 6) = 84.59346
            .patron(30, 18, 6) = 89.5825

            '10 18 7
            .patron(10, 18, 7) = 74.24283
            .patron(11, 18, 7) = 95.45506
            .patron(12, 18, 7) = 96.01327
            .patron(13, 18, 7) = 90.50083
            .patron(14, 18, 7) = 81.00964
            .patron(15, 18, 7) = 85.21266
            .patron(16, 18, 7) = 96.38178
            .patron(17, 18, 7) = 96.43008
            .patron(18, 18, 7) = 83.05389
            .patron(19, 18, 7) = 92.03796
            .patron(20, 18, 7) = 87.43375
            .patron(21, 18, 7) = 92.91328
            ' Point 22 reaches its lowest view-18 value here, at 48.17342. This is 39.23479 below
            ' position 6's 87.40821, and position 8 goes back up by 30.85089 to 79.02431. No other
            ' view-18 value of point 22 is below 60.
            .patron(22, 18, 7) = 48.17342
            .patron(23, 18, 7) = 89.73228
            .patron(24, 18, 7) = 87.86748
            .patron(25, 18, 7) = 88.32941
            .patron(26, 18, 7) = 84.42636
            .patron(27, 18, 7) = 77.19617
            .patron(28, 18, 7) = 76.92814
            .patron(29, 18, 7) = 89.38776
            .patron(30, 18, 7) = 77.8332

            '10 18 8
            .patron(10, 18, 8) = 73.39041
            .patron(11, 18, 8) = 94.3591
            .patron(12, 18, 8) = 95.03952
            .patron(13, 18, 8) = 85.78707
            .patron(14, 18, 8) = 87.09872
            .patron(15, 18, 8) = 86.07364
            .patron(16, 18, 8) = 95.62658
            .patron(17, 18, 8) = 92.10676
            .patron(18, 18, 8) = 82.40625
            .patron(19, 18, 8) = 91.01527
            .patron(20, 18, 8) = 82.78039
            .patron(21, 18, 8) = 93.02263
            .patron(22, 18, 8) = 79.02431
            .patron(23, 18, 8) = 84.3617
            .patron(24, 18, 8) = 84.13589
            .patron(25, 18, 8) = 86.19537
            .patron(26, 18, 8) = 83.88589
            .patron(27, 18, 8) = 79.56842
            .patron(28, 18, 8) = 82.1748
            .patron(29, 18, 8) = 86.95912
            .patron(30, 18, 8) = 82.5436

            '10 18 9
            .patron(10, 18, 9) = 72.44352
            .patron(11, 18, 9) = 93.14167
            .patron(12, 18, 9) = 93.79755
            ' Point 13 under view 18 falls on every step from 99.2217 at position 1 to 75.42386 at
            ' position 10, and this value of 78.42281 is one of those steps. After position 10 it
            ' turns upward, reaching 85.72884 by position 13.
            .patron(13, 18, 9) = 78.42281
            .patron(14, 18, 9) = 89.63903
            .patron(15, 18, 9) = 89.55015
            .patron(16, 18, 9) = 94.34573
            .patron(17, 18, 9) = 84.35001
            .patron(18, 18, 9) = 88.07445
            .patron(19, 18, 9) = 88.69504
            .patron(20, 18, 9) = 84.49331
            .patron(21, 18, 9) = 89.69807
            .patron(22, 18, 9) = 81.85056
            .patron(23, 18, 9) = 87.28976
            .patron(24, 18, 9) = 84.09125
            .patron(25, 18, 9) = 83.63521
            .patron(26, 18, 9) = 72.56831
            .patron(27, 18, 9) = 83.95505
            .patron(28, 18, 9) = 86.51454
            .patron(29, 18, 9) = 85.28987
            .patron(30, 18, 9) = 74.37978

            '10 18 10
            .patron(10, 18, 10) = 72.93183
            .patron(11, 18, 10) = 93.76949
            .patron(12, 18, 10) = 92.93401
            ' This is point 13's lowest value under view 18, at 75.42386. Under view 0 the same
            ' cell position holds 98.11746, so at this position the two views differ by 22.6936
            ' for one point.
            .patron(13, 18, 10) = 75.42386
            .patron(14, 18, 10) = 91.0015
            .patron(15, 18, 10) = 91.24017
            .patron(16, 18, 10) = 92.27662
            .patron(17, 18, 10) = 85.06461
            .patron(18, 18, 10) = 89.64524
            .patron(19, 18, 10) = 85.29741
            .patron(20, 18, 10) = 89.89096
            .patron(21, 18, 10) = 87.61617
            .patron(22, 18, 10) = 84.64245
            .patron(23, 18, 10) = 81.64427
            ' Point 24 reaches its lowest view-18 value here, at 58.70633. It is 25.38492 below
            ' the 84.09125 at position 9 and 21.77959 below the 80.48592 at position 11. This is
            ' unlike view 0, where point 24's lowest value comes near the end, at position 34.
            .patron(24, 18, 10) = 58.70633
            .patron(25, 18, 10) = 88.02599
            .patron(26, 18, 10) = 83.91013
            .patron(27, 18, 10) = 78.79839
            .patron(28, 18, 10) = 79.12438
            .patron(29, 18, 10) = 82.92456
            .patron(30, 18, 10) = 74.8289

            '10 18 11
            .patron(10, 18, 11) = 72.42483
            .patron(11, 18, 11) = 93.11764
            .patron(12, 18, 11) = 92.02272
            .patron(13, 18, 11) = 78.83092
            .patron(14, 18, 11) = 91.63701
            .patron(15, 18, 11) = 91.93845
            .patron(16, 18, 11) = 89.76286
            .patron(17, 18, 11) = 90.25369
            .patron(18, 18, 11) = 89.22285
            .patron(19, 18, 11) = 79.30373
            ' Point 20 under view 18 climbs from 82.78039 at position 8 through 84.49331 and
            ' 89.89096 to 92.34658 here, a rise of 9.56619 over three positions. Position 12 stays
            ' close, at 92.27818, before the values turn down again.
            .patron(20, 18, 11) = 92.34658
            .patron(21, 18, 11) = 86.36441
            .patron(22, 18, 11) = 81.00797
            ' Point 23 dips to 68.44211 at position 11. This is 13.20216 below the 81.64427 at
            ' position 10, and position 12 recovers by 11.1126 to 79.55471.
            .patron(23, 18, 11) = 68.44211
            .patron(24, 18, 11) = 80.48592
            .patron(25, 18, 11) = 84.22692
            .patron(26, 18, 11) = 78.60679
            .patron(27, 18, 11) = 84.12714
            .patron(28, 18, 11) = 85.21857
            .patron(29, 18, 11) = 87.80347
            .patron(30, 18, 11) = 82.40935

            '10 18 12
            .patron(10, 18, 12) = 72.42149
            .patron(11, 18, 12) = 93.11333
            .patron(12, 18, 12) = 91.82765
            .patron(13, 18, 12) = 83.06563
            .patron(14, 18, 12) = 91.68162
            .patron(15, 18, 12) = 92.17872
            .patron(16, 18, 12) = 87.44098
            .patron(17, 18, 12) = 92.17947
            .patron(18, 18, 12) = 87.04576
            .patron(19, 18, 12) = 74.42152
            .patron(20, 18, 12) = 92.27818
            .patron(21, 18, 12) = 82.94111
            .patron(22, 18, 12) = 70.17731
            .patron(23, 18, 12) = 79.55471
            .patron(24, 18, 12) = 79.785
            .patron(25, 18, 12) = 79.70388
            .patron(26, 18, 12) = 73.94125
            .patron(27, 18, 12) = 82.37731
            .patron(28, 18, 12) = 81.12198
            .patron(29, 18, 12) = 86.68499
            .patron(30, 18, 12) = 78.18618

            '10 18 13
            .patron(10, 18, 13) = 71.33749
            .patron(11, 18, 13) = 91.71964
            .patron(12, 18, 13) = 91.79313
            .patron(13, 18, 13) = 85.72884
            .patron(14, 18, 13) = 91.62745
            .patron(15, 18, 13) = 91.69017
            .patron(16, 18, 13) = 86.07879
            .patron(17, 18, 13) = 92.33824
            .patron(18, 18, 13) = 83.34921
            .patron(19, 18, 13) = 77.02793
            .patron(20, 18, 13) = 90.48109
            .patron(21, 18, 13) = 76.11283
            .patron(22, 18, 13) = 65.17921
            .patron(23, 18, 13) = 84.8652
            .patron(24, 18, 13) = 79.4768
            .patron(25, 18, 13) = 70.22123
            .patron(26, 18, 13) = 62.68794
            .patron(27, 18, 13) = 69.08913
            .patron(28, 18, 13) = 76.34284
            .patron(29, 18, 13) = 71.47826
            .patron(30, 18, 13) = 87.78412

            '10 18 14
            .patron(10, 18, 14) = 72.03603
            .patron(11, 18, 14) = 92.61774
            .patron(12, 18, 14) = 91.27401
            .patron(13, 18, 14) = 84.95425
            .patron(14, 18, 14) = 91.21351
            .patron(15, 18, 14) = 91.22087
            .patron(16, 18, 14) = 85.2169
            .patron(17, 18, 14) = 91.51777
            .patron(18, 18, 14) = 77.809
            .patron(19, 18, 14) = 77.69691
            .patron(20, 18, 14) = 87.24685
            .patron(21, 18, 14) = 63.20779
            .patron(22, 18, 14) = 67.0054
            .patron(23, 18, 14) = 82.1941
            .patron(24, 18, 14) = 83.00585
            .patron(25, 18, 14) = 78.55548
            .patron(26, 18, 14) = 75.1674
            .patron(27, 18, 14) = 74.96632
            .patron(28, 18, 14) = 81.497
            .patron(29, 18, 14) = 72.37011
            .patron(30, 18, 14) = 81.46317

            '10 18 15
            .patron(10, 18, 15) = 71.71086
            .patron(11, 18, 15) = 92.19968
            .patron(12, 18, 15) = 91.11627
            .patron(13, 18, 15) = 84.83912
            .patron(14, 18, 15) = 90.5711
            .patron(15, 18, 15) = 90.59643
            .patron(16, 18, 15) = 84.58794
            .patron(17, 18, 15) = 90.0203
            .patron(18, 18, 15) = 71.70857
            .patron(19, 18, 15) = 77.09391
            .patron(20, 18, 15) = 83.46169
            ' Point 21 dips to 56.91717 here, between 63.20779 at position 14 and 63.97855 at
            ' position 16. The drop is 6.29062 and the rise is 7.06138. An even lower dip for the
            ' same point comes later, at position 23.
            .patron(21, 18, 15) = 56.91717
            .patron(22, 18, 15) = 72.28094
            .patron(23, 18, 15) = 76.80001
            .patron(24, 18, 15) = 83.03747
            .patron(25, 18, 15) = 77.59019
            .patron(26, 18, 15) = 68.02625
            .patron(27, 18, 15) = 77.41405
            .patron(28, 18, 15) = 73.7602
            .patron(29, 18, 15) = 79.4339
            .patron(30, 18, 15) = 78.24102

            '10 18 16
            .patron(10, 18, 16) = 70.51266
            .patron(11, 18, 16) = 90.65913
            .patron(12, 18, 16) = 90.62792
            .patron(13, 18, 16) = 84.68562
            .patron(14, 18, 16) = 90.0514
            .patron(15, 18, 16) = 89.94882
            .patron(16, 18, 16) = 83.88235
            .patron(17, 18, 16) = 87.9819
            .patron(18, 18, 16) = 71.8016
            .patron(19, 18, 16) = 74.34035
            .patron(20, 18, 16) = 80.36844
            .patron(21, 18, 16) = 63.97855
            .patron(22, 18, 16) = 72.01407
            .patron(23, 18, 16) = 76.61259
            .patron(24, 18, 16) = 80.82446
            .patron(25, 18, 16) = 76.89586
            .patron(26, 18, 16) = 75.47368
            .patron(27, 18, 16) = 73.05614
            .patron(28, 18, 16) = 73.58731
            .patron(29, 18, 16) = 74.82477
            .patron(30, 18, 16) = 72.64266

            '10 18 17
            .patron(10, 18, 17) = 70.70153
            .patron(11, 18, 17) = 90.90197
            .patron(12, 18, 17) = 90.80904
            .patron(13, 18, 17) = 84.61018
            .patron(14, 18, 17) = 89.19802
            .patron(15, 18, 17) = 89.24651
            .patron(16, 18, 17) = 83.16954
            .patron(17, 18, 17) = 85.72807
            .patron(18, 18, 17) = 73.57916
            .patron(19, 18, 17) = 71.4457
            .patron(20, 18, 17) = 77.78878
            .patron(21, 18, 17) = 69.46347
            .patron(22, 18, 17) = 68.14603
            .patron(23, 18, 17) = 79.05061
            .patron(24, 18, 17) = 72.06738
            .patron(25, 18, 17) = 75.12966
            .patron(26, 18, 17) = 74.95116
            .patron(27, 18, 17) = 74.1362
            .patron(28, 18, 17) = 73.64217
            .patron(29, 18, 17) = 72.44976
            .patron(30, 18, 17) = 67.06956

            '10 18 18
            .patron(10, 18, 18) = 69.16361
            ' The 7/9 rule from view 0 also holds under view 18: 88.92464 × 7 / 9 ≈ 69.16361.
            .patron(11, 18, 18) = 88.92464
            .patron(12, 18, 18) = 89.95219
            .patron(13, 18, 18) = 83.92989
            .patron(14, 18, 18) = 88.50652
            .patron(15, 18, 18) = 88.82677
            .patron(16, 18, 18) = 82.93703
            .patron(17, 18, 18) = 83.06612
            .patron(18, 18, 18) = 74.52767
            .patron(19, 18, 18) = 67.38215
            .patron(20, 18, 18) = 74.89965
            .patron(21, 18, 18) = 69.28966
            .patron(22, 18, 18) = 60.83583
            .patron(23, 18, 18) = 72.38696
            .patron(24, 18, 18) = 73.6684
            .patron(25, 18, 18) = 71.99208
            .patron(26, 18, 18) = 72.50536
            .patron(27, 18, 18) = 68.13337
            .patron(28, 18, 18) = 70.0269
            .patron(29, 18, 18) = 67.12301
            .patron(30, 18, 18) = 64.62868

            '10 18 19
            .patron(10, 18, 19) = 70.47171
            .patron(11, 18, 19) = 90.60648
            .patron(12, 18, 19) = 89.69286
            .patron(13, 18, 19) = 83.28087
            .patron(14, 18, 19) = 87.56648
            .patron(15, 18, 19) = 88.30511
            .patron(16, 18, 19) = 83.34602
            .patron(17, 18, 19) = 80.79507
            .patron(18, 18, 19) = 73.73744
            .patron(19, 18, 19) = 66.37639
            .patron(20, 18, 19) = 76.29244
            .patron(21, 18, 19) = 60.24937
            .patron(22, 18, 19) = 66.41496
            .patron(23, 18, 19) = 64.62668
            .patron(24, 18, 19) = 70.80334
            .patron(25, 18, 19) = 69.90411
            .patron(26, 18, 19) = 65.23987
            .patron(27, 18, 19) = 61.42193
            .patron(28, 18, 19) = 66.01147
            .patron(29, 18, 19) = 65.95445
            .patron(30, 18, 19) = 55.03627

            '10 18 20
            .patron(10, 18, 20) = 67.78173
            .patron(11, 18, 20) = 87.14794
            .patron(12, 18, 20) = 88.92738
            .patron(13, 18, 20) = 82.82226
            .patron(14, 18, 20) = 86.46081
            .patron(15, 18, 20) = 87.93189
            .patron(16, 18, 20) = 83.65176
            .patron(17, 18, 20) = 80.67092
            .patron(18, 18, 20) = 72.88986
            .patron(19, 18, 20) = 68.98547
            .patron(20, 18, 20) = 78.89226
            .patron(21, 18, 20) = 63.87582
            .patron(22, 18, 20) = 65.85081
            .patron(23, 18, 20) = 72.22183
            .patron(24, 18, 20) = 72.88511
            .patron(25, 18, 20) = 70.55186
            .patron(26, 18, 20) = 54.95955
            .patron(27, 18, 20) = 64.94879
            .patron(28, 18, 20) = 59.18403
            .patron(29, 18, 20) = 58.8371
            .patron(30, 18, 20) = 54.33905

            '10 18 21
            .patron(10, 18, 21) = 66.36373
            .patron(11, 18, 21) = 85.3248
            .patron(12, 18, 21) = 88.39581
            .patron(13, 18, 21) = 83.41079
            .patron(14, 18, 21) = 85.28893
            .patron(15, 18, 21) = 87.35547
            .patron(16, 18, 21) = 84.02651
            .patron(17, 18, 21) = 83.33918
            .patron(18, 18, 21) = 74.78929
            .patron(19, 18, 21) = 70.89629
            .patron(20, 18, 21) = 79.2815
            .patron(21, 18, 21) = 71.53415
            .patron(22, 18, 21) = 60.46334
            .patron(23, 18, 21) = 75.62164
            .patron(24, 18, 21) = 71.68968
            .patron(25, 18, 21) = 73.65322
            .patron(26, 18, 21) = 58.63665
            .patron(27, 18, 21) = 63.15059
            .patron(28, 18, 21) = 55.5845
            .patron(29, 18, 21) = 60.02888
            .patron(30, 18, 21) = 56.06821

            '10 18 22
            .patron(10, 18, 22) = 67.24831
            .patron(11, 18, 22) = 86.46211
            .patron(12, 18, 22) = 87.66013
            .patron(13, 18, 22) = 82.48296
            .patron(14, 18, 22) = 83.7242
            .patron(15, 18, 22) = 86.65173
            .patron(16, 18, 22) = 84.56266
            .patron(17, 18, 22) = 85.60009
            .patron(18, 18, 22) = 78.19739
            .patron(19, 18, 22) = 68.05063
            .patron(20, 18, 22) = 78.85106
            .patron(21, 18, 22) = 69.13021
            .patron(22, 18, 22) = 60.15709
            .patron(23, 18, 22) = 55.04038
            .patron(24, 18, 22) = 71.69721
            .patron(25, 18, 22) = 63.49128
            .patron(26, 18, 22) = 55.01395
            .patron(27, 18, 22) = 62.78349
            .patron(28, 18, 22) = 65.3395
            .patron(29, 18, 22) = 57.3014
            .patron(30, 18, 22) = 61.70374

            '10 18 23
            .patron(10, 18, 23) = 65.83682
            .patron(11, 18, 23) = 84.64734
            .patron(12, 18, 23) = 86.94276
            .patron(13, 18, 23) = 81.50942
            .patron(14, 18, 23) = 82.17304
            .patron(15, 18, 23) = 85.6071
            .patron(16, 18, 23) = 84.51074
            .patron(17, 18, 23) = 86.64799
            .patron(18, 18, 23) = 80.22885
            .patron(19, 18, 23) = 62.10685
            .patron(20, 18, 23) = 76.07877
            ' This is point 21's lowest value in the method, at 43.14166. It is 25.98855 below
            ' position 22's 69.13021, and position 24 climbs back by 21.84792 to 64.98958. Under
            ' view 0, point 21 never goes below 67.70965.
            .patron(21, 18, 23) = 43.14166
            .patron(22, 18, 23) = 66.5146
            .patron(23, 18, 23) = 61.00764
            .patron(24, 18, 23) = 67.88853
            .patron(25, 18, 23) = 69.66222
            .patron(26, 18, 23) = 67.49002
            .patron(27, 18, 23) = 61.46832
            .patron(28, 18, 23) = 62.90371
            .patron(29, 18, 23) = 51.58324
            .patron(30, 18, 23) = 60.99198

            '10 18 24
            .patron(10, 18, 24) = 67.13199
            .patron(11, 18, 24) = 86.31255
            .patron(12, 18, 24) = 86.09911
            .patron(13, 18, 24) = 81.35944
            .patron(14, 18, 24) = 81.11714
            .patron(15, 18, 24) = 84.12666
            .patron(16, 18, 24) = 85.03543
            .patron(17, 18, 24) = 86.59162
            .patron(18, 18, 24) = 80.8524
            ' Point 19 reaches its lowest view-18 value here, at 58.20205. It is 3.9048 below
            ' position 23's 62.10685 and rises by 9.88114 to 68.08319 at position 25, so the
            ' recovery is larger than the fall into it.
            .patron(19, 18, 24) = 58.20205
            .patron(20, 18, 24) = 67.30049
            .patron(21, 18, 24) = 64.98958
            .patron(22, 18, 24) = 70.74516
            .patron(23, 18, 24) = 54.50931
            .patron(24, 18, 24) = 70.25445
            .patron(25, 18, 24) = 68.12912
            .patron(26, 18, 24) = 52.11365
            .patron(27, 18, 24) = 54.55272
            .patron(28, 18, 24) = 49.28601
            .patron(29, 18, 24) = 54.26062
            .patron(30, 18, 24) = 53.7891

            '10 18 25
            .patron(10, 18, 25) = 64.92612
            .patron(11, 18, 25) = 83.47643
            ' Point 12 reaches its lowest view-18 value here, at 84.39467, after starting at
            ' 100.0728 at position 0. From here it rises over most of the remaining blocks to
            ' 89.5689 at position 35, a gain of 5.17423.
            .patron(12, 18, 25) = 84.39467
            .patron(13, 18, 25) = 79.76276
            .patron(14, 18, 25) = 78.93607
            .patron(15, 18, 25) = 83.56573
            .patron(16, 18, 25) = 85.25541
            .patron(17, 18, 25) = 85.29077
            .patron(18, 18, 25) = 79.51658
            .patron(19, 18, 25) = 68.08319
            .patron(20, 18, 25) = 62.346
            .patron(21, 18, 25) = 63.4725
            .patron(22, 18, 25) = 71.92072
            .patron(23, 18, 25) = 66.37159
            .patron(24, 18, 25) = 65.73402
            .patron(25, 18, 25) = 58.96973
            .patron(26, 18, 25) = 68.55276
            .patron(27, 18, 25) = 57.64038
            .patron(28, 18, 25) = 60.15493
            .patron(29, 18, 25) = 49.29137
            .patron(30, 18, 25) = 54.82756

            '10 18 26
            .patron(10, 18, 26) = 63.4983
            ' Another check of the same rule: 81.64067 × 7 / 9 ≈ 63.4983, the lowest point-10
            ' value in the table.
            .patron(11, 18, 26) = 81.64067
            .patron(12, 18, 26) = 85.22177
            .patron(13, 18, 26) = 80.38587
            .patron(14, 18, 26) = 76.50684
            .patron(15, 18, 26) = 81.06932
            .patron(16, 18, 26) = 85.40537
            .patron(17, 18, 26) = 83.16196
            .patron(18, 18, 26) = 76.38789
            .patron(19, 18, 26) = 71.15574
            .patron(20, 18, 26) = 60.29167
            .patron(21, 18, 26) = 58.20254
            .patron(22, 18, 26) = 66.99873
            .patron(23, 18, 26) = 65.60926
            .patron(24, 18, 26) = 62.42393
            .patron(25, 18, 26) = 64.19773
            .patron(26, 18, 26) = 65.99599
            .patron(27, 18, 26) = 54.98065
            .patron(28, 18, 26) = 58.78424
            .patron(29, 18, 26) = 63.24701
            .patron(30, 18, 26) = 53.51251

            '10 18 27
            .patron(10, 18, 27) = 66.18995
            .patron(11, 18, 27) = 85.10136
            .patron(12, 18, 27) = 85.60426
            .patron(13, 18, 27) = 80.58354
            .patron(14, 18, 27) = 72.18514
            .patron(15, 18, 27) = 78.25102
            .patron(16, 18, 27) = 84.56615
            .patron(17, 18, 27) = 81.69733
            .patron(18, 18, 27) = 70.16354
            .patron(19, 18, 27) = 68.95918
            .patron(20, 18, 27) = 62.0082
            .patron(21, 18, 27) = 67.11082
            .patron(22, 18, 27) = 67.57298
            .patron(23, 18, 27) = 68.5015
            .patron(24, 18, 27) = 66.12282
            .patron(25, 18, 27) = 63.98623
            .patron(26, 18, 27) = 64.95538
            .patron(27, 18, 27) = 63.04042
            .patron(28, 18, 27) = 59.65848
            .patron(29, 18, 27) = 61.15819
            .patron(30, 18, 27) = 56.04048

            '10 18 28
            .patron(10, 18, 28) = 65.55659
            .patron(11, 18, 28) = 84.28705
            .patron(12, 18, 28) = 86.38274
            .patron(13, 18, 28) = 82.3431
            ' Point 14 reaches its lowest view-18 value here, at 63.29514. It sits 8.89 below
            ' position 27's 72.18514 and 8.77837 below position 29's 72.07351. Point 14's highest
            ' view-18 value is 95.49809 at position 1.
            .patron(14, 18, 28) = 63.29514
            .patron(15, 18, 28) = 74.11822
            .patron(16, 18, 28) = 84.00055
            .patron(17, 18, 28) = 81.15985
            .patron(18, 18, 28) = 61.61129
            .patron(19, 18, 28) = 64.95436
            .patron(20, 18, 28) = 70.78279
            .patron(21, 18, 28) = 68.94209
            .patron(22, 18, 28) = 67.33994
            .patron(23, 18, 28) = 69.67199
            .patron(24, 18, 28) = 71.36728
            .patron(25, 18, 28) = 70.56236
            .patron(26, 18, 28) = 55.84614
            .patron(27, 18, 28) = 61.69535
            .patron(28, 18, 28) = 53.2096
            .patron(29, 18, 28) = 56.68455
            .patron(30, 18, 28) = 46.96122

            '10 18 29
            .patron(10, 18, 29) = 65.86253
            .patron(11, 18, 29) = 84.6804
            .patron(12, 18, 29) = 86.39977
            .patron(13, 18, 29) = 83.57191
            .patron(14, 18, 29) = 72.07351
            .patron(15, 18, 29) = 69.13195
            .patron(16, 18, 29) = 82.68048
            .patron(17, 18, 29) = 80.48397
            .patron(18, 18, 29) = 69.93888
            .patron(19, 18, 29) = 65.90047
            .patron(20, 18, 29) = 73.3386
            .patron(21, 18, 29) = 70.57249
            .patron(22, 18, 29) = 69.30621
            .patron(23, 18, 29) = 64.10799
            .patron(24, 18, 29) = 67.27755
            .patron(25, 18, 29) = 63.60419
            .patron(26, 18, 29) = 59.90207
            .patron(27, 18, 29) = 55.40004
            ' Point 28 reaches its lowest view-18 value here, at 44.33309. It sits 8.87651 below
            ' position 28's 53.2096 and 8.76726 below position 30's 53.10035, so the dip is almost
            ' symmetric.
            .patron(28, 18, 29) = 44.33309
            .patron(29, 18, 29) = 59.33906
            .patron(30, 18, 29) = 53.18621

            '10 18 30
            .patron(10, 18, 30) = 66.98156
            .patron(11, 18, 30) = 86.11915
            .patron(12, 18, 30) = 87.08464
            .patron(13, 18, 30) = 84.51688
            .patron(14, 18, 30) = 77.8224
            ' Point 15 reaches its lowest view-18 value here, at 65.93286. Position 29 is
            ' 69.13195, and position 31 jumps by 9.28934 to 75.2222. The values then keep rising
            ' to 82.80262 at position 35.
            .patron(15, 18, 30) = 65.93286
            .patron(16, 18, 30) = 80.98796
            .patron(17, 18, 30) = 79.9085
            .patron(18, 18, 30) = 72.57969
            .patron(19, 18, 30) = 72.08344
            .patron(20, 18, 30) = 71.37701
            .patron(21, 18, 30) = 71.32072
            .patron(22, 18, 30) = 68.30128
            .patron(23, 18, 30) = 58.76292
            .patron(24, 18, 30) = 60.56528
            .patron(25, 18, 30) = 67.82178
            .patron(26, 18, 30) = 59.21408
            .patron(27, 18, 30) = 49.96989
            .patron(28, 18, 30) = 53.10035
            .patron(29, 18, 30) = 50.01472
            .patron(30, 18, 30) = 46.47096

            '10 18 31
            .patron(10, 18, 31) = 67.01299
            .patron(11, 18, 31) = 86.15955
            .patron(12, 18, 31) = 88.01672
            .patron(13, 18, 31) = 86.22344
            .patron(14, 18, 31) = 81.79784
            .patron(15, 18, 31) = 75.2222
            .patron(16, 18, 31) = 81.00527
            .patron(17, 18, 31) = 78.94799
            .patron(18, 18, 31) = 74.15099
            .patron(19, 18, 31) = 74.65418
            .patron(20, 18, 31) = 67.84847
            .patron(21, 18, 31) = 71.84505
            .patron(22, 18, 31) = 68.15295
            .patron(23, 18, 31) = 68.7159
            .patron(24, 18, 31) = 68.1352
            .patron(25, 18, 31) = 73.48201
            .patron(26, 18, 31) = 64.61181
            .patron(27, 18, 31) = 67.1155
            .patron(28, 18, 31) = 63.37755
            .patron(29, 18, 31) = 51.56552
            ' This is the lowest value in the method, at 34.53547. Point 30 gives the smallest
            ' figures in most of the later view-18 blocks.
            .patron(30, 18, 31) = 34.53547

            '10 18 32
            .patron(10, 18, 32) = 67.75121
            .patron(11, 18, 32) = 87.10869
            .patron(12, 18, 32) = 87.75222
            .patron(13, 18, 32) = 87.20668
            .patron(14, 18, 32) = 84.70272
            .patron(15, 18, 32) = 78.36388
            .patron(16, 18, 32) = 81.04122
            .patron(17, 18, 32) = 77.94201
            .patron(18, 18, 32) = 75.12648
            .patron(19, 18, 32) = 76.09853
            .patron(20, 18, 32) = 71.17918
            .patron(21, 18, 32) = 70.70061
            .patron(22, 18, 32) = 68.56139
            .patron(23, 18, 32) = 71.2518
            .patron(24, 18, 32) = 73.77551
            .patron(25, 18, 32) = 72.87293
            .patron(26, 18, 32) = 68.22363
            .patron(27, 18, 32) = 65.80158
            .patron(28, 18, 32) = 65.75388
            .patron(29, 18, 32) = 66.24943
            .patron(30, 18, 32) = 52.57917

            '10 18 33
            .patron(10, 18, 33) = 68.37188
            .patron(11, 18, 33) = 87.9067
            .patron(12, 18, 33) = 87.85072
            .patron(13, 18, 33) = 88.07751
            .patron(14, 18, 33) = 86.39066
            .patron(15, 18, 33) = 81.66559
            .patron(16, 18, 33) = 81.91199
            .patron(17, 18, 33) = 78.94192
            .patron(18, 18, 33) = 76.20983
            .patron(19, 18, 33) = 77.00117
            .patron(20, 18, 33) = 74.59759
            .patron(21, 18, 33) = 69.79178
            .patron(22, 18, 33) = 66.50488
            .patron(23, 18, 33) = 73.31464
            .patron(24, 18, 33) = 75.70782
            .patron(25, 18, 33) = 71.39374
            .patron(26, 18, 33) = 69.32322
            .patron(27, 18, 33) = 61.95425
            .patron(28, 18, 33) = 60.87971
            .patron(29, 18, 33) = 60.74986
            .patron(30, 18, 33) = 47.02682

            '10 18 34
            .patron(10, 18, 34) = 67.06081
            .patron(11, 18, 34) = 86.22104
            .patron(12, 18, 34) = 88.90849
            .patron(13, 18, 34) = 88.43428
            .patron(14, 18, 34) = 87.19137
            .patron(15, 18, 34) = 81.25313
            .patron(16, 18, 34) = 82.63049
            .patron(17, 18, 34) = 79.26814
            .patron(18, 18, 34) = 76.67687
            .patron(19, 18, 34) = 77.3702
            .patron(20, 18, 34) = 75.111
            .patron(21, 18, 34) = 71.57121
            .patron(22, 18, 34) = 65.16539
            .patron(23, 18, 34) = 72.46828
            .patron(24, 18, 34) = 76.78656
            .patron(25, 18, 34) = 70.51225
            .patron(26, 18, 34) = 70.49644
            .patron(27, 18, 34) = 65.6432
            .patron(28, 18, 34) = 58.72111
            .patron(29, 18, 34) = 57.25523
            .patron(30, 18, 34) = 44.93057

            '10 18 35
            .patron(10, 18, 35) = 68.05659
            .patron(11, 18, 35) = 87.50133
            .patron(12, 18, 35) = 89.5689
            .patron(13, 18, 35) = 88.21268
            .patron(14, 18, 35) = 87.74921
            .patron(15, 18, 35) = 82.80262
            .patron(16, 18, 35) = 82.38702
            .patron(17, 18, 35) = 79.45022
            .patron(18, 18, 35) = 76.94537
            .patron(19, 18, 35) = 78.57189
            .patron(20, 18, 35) = 73.20797
            .patron(21, 18, 35) = 72.78566
            .patron(22, 18, 35) = 66.88158
            .patron(23, 18, 35) = 72.66177
            .patron(24, 18, 35) = 70.86826
            .patron(25, 18, 35) = 58.61914
            .patron(26, 18, 35) = 67.74231
            .patron(27, 18, 35) = 61.37369
            .patron(28, 18, 35) = 59.33517
            .patron(29, 18, 35) = 60.07034
            ' Point 30 goes 47.02682, 44.93057, 40.82513 and 44.38146 over positions 33 to 36. The
            ' value 40.82513 is the second lowest in the method, after 34.53547.
            .patron(30, 18, 35) = 40.82513

            '10 18 36
            .patron(10, 18, 36) = 66.31065
            ' The 7/9 tie also holds for the difference between views at the last position. Point
            ' 11 is 91.55476 under view 0 and 85.25655 here, a gap of 6.29821. Point 10 is
            ' 71.20925 against 66.31065, a gap of 4.8986, which is 6.29821 × 7 / 9.
            .patron(11, 18, 36) = 85.25655
            .patron(12, 18, 36) = 88.9616
            .patron(13, 18, 36) = 89.12693
            .patron(14, 18, 36) = 88.2548
            .patron(15, 18, 36) = 82.69791
            .patron(16, 18, 36) = 81.52388
            .patron(17, 18, 36) = 79.69472
            .patron(18, 18, 36) = 76.2887
            .patron(19, 18, 36) = 78.66126
            .patron(20, 18, 36) = 71.91398
            .patron(21, 18, 36) = 73.7304
            .patron(22, 18, 36) = 66.93544
            .patron(23, 18, 36) = 72.90091
            .patron(24, 18, 36) = 66.17607
            .patron(25, 18, 36) = 55.41697
            ' Point 26 reaches its lowest view-18 value here, at 50.03769. This is 17.70462 below
            ' position 35's 67.74231, so the last block ends with one of the larger single steps
            ' for this point.
            .patron(26, 18, 36) = 50.03769
            .patron(27, 18, 36) = 66.56313
            .patron(28, 18, 36) = 59.49453
            .patron(29, 18, 36) = 60.72241
            ' No literal has more than 7 significant digits. Comparisons against these cells
            ' should not depend on differences smaller than the last digit written, for example
            ' 0.00001 at 76.32117 or 0.0001 at 100.1428.
            .patron(30, 18, 36) = 44.38146
        End With
    End Sub
#End Region

End Class
