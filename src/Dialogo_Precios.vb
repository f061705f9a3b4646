' Builds price and weight summaries from the shared project and writes them into TextBox1 as
' tab-separated text. actualizarControles2sdf shows the total price and the weight in kilograms
' and tonnes. actualizarControles lists each authorized speaker in the project with its price and
' a running total. Button1_Click instead lists catalogue models from Models, with no total. Every
' method overwrites the whole textbox.
Option Infer On

Imports System.Windows.Forms

Public Class Dialogo_Precios

    ''' <summary>
    ''' Taken from acceso.project when the dialog is created.
    ''' </summary>
    Public project As Projecto = acceso.project

    Public Sub actualizarControles2sdf()
        Dim Dinero As Double = project.getPrecioTotal()
        Dim kg As Double = project.getPesoTotal()

        ' Tonnes come from the unrounded kilograms. For example, 1234.56 kg gives 1.23456 t, shown
        ' as 1234.6 kg and 1.23 t.
        Dim ton As Double = kg / 1000
        kg = Math.Round(kg * 10) / 10
        ton = Math.Round(ton * 100) / 100

        Dim texto As String = "Total MRSP cost : " & Dinero & " USD" & vbNewLine
        texto = texto + "Total weight (kg) : " & kg & vbNewLine
        texto = texto + "Total weight (Ton) : " & ton


        TextBox1.Text = texto

    End Sub

    Public Sub actualizarControles()

        Dim separador As String = Chr(9)
        Dim enter As String = Chr(13) & Chr(10)

        'definimos el texto 
        Dim texto As String = "Spk nº" & separador & "Model" & separador & separador & "MSRP(USD)" & enter
        texto = texto + enter

        Dim aux As Model
        Dim PrecioTotal As Double = 0

        ' Called before the loop, which reads each speaker's autorizado flag.
        project.autorizacionDeCajas()

        For s = 1 To project.numeroDeSpeakers
            If project.speaker(s).autorizado = True Then
                aux = project.speaker(s).getModel()

                ' These four model names get one tab before the price, while every other model
                ' gets two.
                If aux.getName().Equals("TH212 End") Or aux.getName().Equals("TH212 Side") Or aux.getName().Equals("TH115 MINI") Or aux.getName().Equals("SH MICRO") Then ' verificamos cuando es alguno de los componentes divididos.
                    texto = texto & s & separador & aux.getName() & separador & aux.getPrecio() & enter
                    PrecioTotal += aux.getPrecio()
                Else
                    If (aux.getName().Equals("Omni")) Then
                        ' Omni jumps to A, so it is neither listed nor added to PrecioTotal.
                        GoTo A
                    End If
                    texto = texto & s & separador & aux.getName() & separador & separador & aux.getPrecio() & enter
                    PrecioTotal += aux.getPrecio()
                End If
A:
            End If
        Next

        texto = texto + enter
        ' The total follows a blank line and sums only the rows listed above.
        texto = texto + "Total:" & separador & separador & separador & PrecioTotal

        TextBox1.Text = texto


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim separador As String = Chr(9)
        Dim enter As String = Chr(13) & Chr(10)

        'definimos el texto 
        Dim texto As String = "Spk nº" & separador & "Model" & separador & "MSRP(USD)" & enter
        texto = texto + enter

        Dim aux As Model
        Dim PrecioTotal As Double = 0

        project.autorizacionDeCajas()

        ' Stops one short of numero_de_modelos_speaker and numbers rows by catalogue index.
        For s = 1 To (Models.numero_de_modelos_speaker - 1)

            aux = Models.speakerModel(s)

            If aux.getName().Equals("TH212 End") Or aux.getName().Equals("TH212 Side") Or aux.getName().Equals("TH115 MINI") Or aux.getName().Equals("SH MICRO") Then ' verificamos cuando es alguno de los componentes divididos.
                texto = texto & s & separador & aux.getName() & separador & aux.getPrecio() & enter
            Else
                texto = texto & s & separador & aux.getName() & separador & separador & aux.getPrecio() & enter
            End If

        Next

        TextBox1.Text = texto
    End Sub
End Class
