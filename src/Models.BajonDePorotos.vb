Option Explicit On

Imports System.Drawing.Imaging
Imports OpenTK
Imports OpenTK.Graphics
Imports OpenTK.Graphics.OpenGL

Partial Public Class Models

    ''' <summary>
    ''' Each call subtracts again, so this must run exactly once after the catalog is filled; a
    ''' second call would lower entry 4 by 28 in total. Entries 1 through 65 must exist and be
    ''' non-null, or the routine stops partway with the earlier entries already changed. Slot 0 is
    ''' never touched.
    ''' </summary>
    Public Shared Sub bajonDePorotos()
        '1.3.9    '30 Sept 2016
        speakerModel(1).setMaxSpl(speakerModel(1).getMaxSpl - 1)
        ' Each statement reads the entry's current value and writes it straight back, so a stored
        ' 120 for entry 2 becomes 110. The result depends on whatever the entry held before this
        ' line ran.
        speakerModel(2).setMaxSpl(speakerModel(2).getMaxSpl - 10)
        speakerModel(3).setMaxSpl(speakerModel(3).getMaxSpl - 10)
        ' Each line reads the current value and writes it back shifted, so a max SPL of 130 here
        ' becomes 116.
        speakerModel(4).setMaxSpl(speakerModel(4).getMaxSpl - 14)
        ' Entries 2, 3, 5, 9 and 11 share a cut of 10, while entries 4, 6, 7, 8 and 10 each get a
        ' different one. Each offset belongs to its index, so it must move with its entry if the
        ' catalog is ever reordered or renumbered.
        speakerModel(5).setMaxSpl(speakerModel(5).getMaxSpl - 10)
        speakerModel(6).setMaxSpl(speakerModel(6).getMaxSpl - 12)
        speakerModel(7).setMaxSpl(speakerModel(7).getMaxSpl - 11)
        speakerModel(8).setMaxSpl(speakerModel(8).getMaxSpl - 8)
        speakerModel(9).setMaxSpl(speakerModel(9).getMaxSpl - 10)
        speakerModel(10).setMaxSpl(speakerModel(10).getMaxSpl - 6)
        speakerModel(11).setMaxSpl(speakerModel(11).getMaxSpl - 10)
        speakerModel(12).setMaxSpl(speakerModel(12).getMaxSpl - 1)
        ' Entry 13 takes a cut of 15, so a value of 125 here ends at 110.
        speakerModel(13).setMaxSpl(speakerModel(13).getMaxSpl - 15)
        speakerModel(14).setMaxSpl(speakerModel(14).getMaxSpl - 12)
        speakerModel(15).setMaxSpl(speakerModel(15).getMaxSpl - 9)
        speakerModel(16).setMaxSpl(speakerModel(16).getMaxSpl - 13)
        speakerModel(17).setMaxSpl(speakerModel(17).getMaxSpl - 13)
        speakerModel(18).setMaxSpl(speakerModel(18).getMaxSpl - 5)
        speakerModel(19).setMaxSpl(speakerModel(19).getMaxSpl - 7)
        speakerModel(20).setMaxSpl(speakerModel(20).getMaxSpl - 7)
        speakerModel(21).setMaxSpl(speakerModel(21).getMaxSpl - 9)
        speakerModel(22).setMaxSpl(speakerModel(22).getMaxSpl - 8)
        speakerModel(23).setMaxSpl(speakerModel(23).getMaxSpl - 10)
        speakerModel(24).setMaxSpl(speakerModel(24).getMaxSpl - 8)
        ' Every line touches only its own index and no line reads another entry, so one offset can
        ' be changed without affecting the rest.
        speakerModel(25).setMaxSpl(speakerModel(25).getMaxSpl - 11)
        speakerModel(26).setMaxSpl(speakerModel(26).getMaxSpl - 10)
        speakerModel(27).setMaxSpl(speakerModel(27).getMaxSpl - 9)
        speakerModel(28).setMaxSpl(speakerModel(28).getMaxSpl - 2)
        speakerModel(29).setMaxSpl(speakerModel(29).getMaxSpl - 7)
        speakerModel(30).setMaxSpl(speakerModel(30).getMaxSpl - 10)
        speakerModel(31).setMaxSpl(speakerModel(31).getMaxSpl - 6)
        speakerModel(32).setMaxSpl(speakerModel(32).getMaxSpl - 11)
        speakerModel(33).setMaxSpl(speakerModel(33).getMaxSpl - 12)
        speakerModel(34).setMaxSpl(speakerModel(34).getMaxSpl - 12)
        speakerModel(35).setMaxSpl(speakerModel(35).getMaxSpl - 8)
        speakerModel(36).setMaxSpl(speakerModel(36).getMaxSpl - 11)
        ' Entry 37 takes 16, the second largest cut after entry 63's 17, so 126 becomes 110.
        speakerModel(37).setMaxSpl(speakerModel(37).getMaxSpl - 16)
        speakerModel(38).setMaxSpl(speakerModel(38).getMaxSpl - 10)
        speakerModel(39).setMaxSpl(speakerModel(39).getMaxSpl - 10)
        ' Entries 40 and 41 shift by only 1, as do entries 1 and 12, so a stored 100 becomes 99.
        speakerModel(40).setMaxSpl(speakerModel(40).getMaxSpl - 1)
        speakerModel(41).setMaxSpl(speakerModel(41).getMaxSpl - 1)
        speakerModel(42).setMaxSpl(speakerModel(42).getMaxSpl - 10)
        speakerModel(43).setMaxSpl(speakerModel(43).getMaxSpl - 10)
        ' Consecutive entries 44 and 45, 46 and 47, and 48 and 49 carry matching cuts but are
        ' still written one by one. Editing one line of a pair leaves its partner unchanged.
        speakerModel(44).setMaxSpl(speakerModel(44).getMaxSpl - 12)
        speakerModel(45).setMaxSpl(speakerModel(45).getMaxSpl - 12)
        speakerModel(46).setMaxSpl(speakerModel(46).getMaxSpl - 6)
        speakerModel(47).setMaxSpl(speakerModel(47).getMaxSpl - 6)
        speakerModel(48).setMaxSpl(speakerModel(48).getMaxSpl - 11)
        speakerModel(49).setMaxSpl(speakerModel(49).getMaxSpl - 11)
        speakerModel(50).setMaxSpl(speakerModel(50).getMaxSpl - 10)
        speakerModel(51).setMaxSpl(speakerModel(51).getMaxSpl - 2)
        speakerModel(52).setMaxSpl(speakerModel(52).getMaxSpl - 4)
        speakerModel(53).setMaxSpl(speakerModel(53).getMaxSpl - 10)
        speakerModel(54).setMaxSpl(speakerModel(54).getMaxSpl - 7)
        speakerModel(55).setMaxSpl(speakerModel(55).getMaxSpl - 10)
        ' This is the only entry that is raised, by 2, instead of lowered.
        speakerModel(56).setMaxSpl(speakerModel(56).getMaxSpl + 2)
        ' Lowering resumes after the raised entry 56, and entry 57 at 120 ends at 109.
        speakerModel(57).setMaxSpl(speakerModel(57).getMaxSpl - 11)
        speakerModel(58).setMaxSpl(speakerModel(58).getMaxSpl - 11)
        speakerModel(59).setMaxSpl(speakerModel(59).getMaxSpl - 4)
        speakerModel(60).setMaxSpl(speakerModel(60).getMaxSpl - 4)
        speakerModel(61).setMaxSpl(speakerModel(61).getMaxSpl - 7)
        speakerModel(62).setMaxSpl(speakerModel(62).getMaxSpl - 5)
        ' Entry 63 takes the largest cut in the routine, 17, so 140 becomes 123.
        speakerModel(63).setMaxSpl(speakerModel(63).getMaxSpl - 17)
        speakerModel(64).setMaxSpl(speakerModel(64).getMaxSpl - 12)
        ' Entry 65 is the last one adjusted. An entry added at 66 or beyond keeps its stored value
        ' unless a matching line is added here.
        speakerModel(65).setMaxSpl(speakerModel(65).getMaxSpl - 10)

    End Sub


End Class
