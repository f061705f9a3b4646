''' <summary>
''' Shared geometry helpers on punto3d: distance, degree–radian conversion, difference vectors,
''' normalisation and rotation about each axis, plus air-absorption attenuation over a distance.
''' Each rotation copies the point, turns it into a radius and angle in the plane of rotation, adds
''' or subtracts the angle, and converts back, leaving the axis coordinate untouched. The rotations
''' use funciones.distancia3d and funciones.radian rather than this class's own versions.
''' </summary>
Public Class Calculador
	Public Shared Function distancia_3d(ByVal punto1 As punto3d, ByVal punto2 As punto3d)
		Dim dist As Double = Math.Sqrt((punto1.x - punto2.x) * (punto1.x - punto2.x) + (punto1.y - punto2.y) * (punto1.y - punto2.y) + (punto1.z - punto2.z) * (punto1.z - punto2.z))
		' Coincident points return 0.0001 instead of zero, so dividing by the result stays finite.
		If dist = 0 Then
			dist = 0.0001
		End If
		Return dist
	End Function
	''' <summary>
	''' Delegates to the punto3d overload, so the same 0.0001 floor applies.
	''' </summary>
	Public Shared Function distancia_3d(ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double)
		Dim p1 As New punto3d
		Dim p2 As New punto3d
		p1.x = x1
		p1.y = y1
		p1.z = z1
		p2.x = x2
		p2.y = y2
		p2.z = z2
		Return distancia_3d(p1, p2)
	End Function

	Public Shared Function radian(ByVal angulo As Double)
		Return angulo * Math.PI / 180
	End Function
	Public Shared Function sexagesimal(ByVal radian_ As Double)
		Return radian_ * 180 / Math.PI
	End Function

	'*****   Calcula un vector desde p1 hasta p2
	Public Shared Function Calcula_vector_desde_p1_a_p2(ByVal p1 As punto3d, ByVal p2 As punto3d)
		Dim vector As New punto3d
		' p2 minus p1; e.g. (1,2,3) to (4,6,3) gives (3,4,0).
		vector.x = p2.x - p1.x
		vector.y = p2.y - p1.y
		vector.z = p2.z - p1.z
		Return vector
	End Function

	'*** Rota un punto 3d en el eje z
	Public Shared Function rotar_en_z(ByVal p__ As punto3d, ByVal angulo As Double)
		Dim r As Double
		Dim alfa As Double
		Dim beta As Double
		Dim p_ret As New punto3d
		p_ret.x = p__.x
		p_ret.y = p__.y
		p_ret.z = p__.z
		' A zero angle, or a point on the rotation axis, returns the copy unchanged; the axis
		' check also avoids Atan2(0,0).
		If angulo = 0 Then
			Return p_ret
		End If
		If p_ret.y = 0 And p_ret.x = 0 Then
			Return p_ret
		End If
		' The distance to (0,0,z) is the radius in the xy plane; z is kept.
		r = funciones.distancia3d(CDbl(p_ret.x), p_ret.y, p_ret.z, 0, 0, p_ret.z)

		' e.g. (1,0,5) by 90 degrees: alfa 0, beta π/2, giving about (0,1,5).
		alfa = Math.Atan2(p_ret.y, p_ret.x)
		beta = funciones.radian(angulo) + alfa
		p_ret.x = (r * Math.Cos(beta))
		p_ret.y = (r * Math.Sin(beta))
		Return p_ret
	End Function
	Public Shared Function normalizaVector(ByVal vector As punto3d)
		Dim vector_normalizado As New punto3d
		Dim norma As Double
		' A zero vector makes norma 0, and every component becomes NaN.
		norma = Math.Sqrt(vector.x * vector.x + vector.y * vector.y + vector.z * vector.z)
		vector_normalizado.x = vector.x / norma
		vector_normalizado.y = vector.y / norma
		vector_normalizado.z = vector.z / norma
		Return vector_normalizado
	End Function
	Public Shared Function normalizaVectorConLargo(ByVal vector As punto3d, ByVal largo As Double)
		Dim vector_normalizado As New punto3d
		Dim norma As Double
		norma = Math.Sqrt(vector.x * vector.x + vector.y * vector.y + vector.z * vector.z)
		' e.g. (3,4,0) with largo 10 has norma 5, giving (6,8,0).
		vector_normalizado.x = vector.x / norma * largo
		vector_normalizado.y = vector.y / norma * largo
		vector_normalizado.z = vector.z / norma * largo
		Return vector_normalizado
	End Function

	'*** Rota un punto 3d en el eje y
	Public Shared Function rotar_en_y(ByVal p__ As punto3d, ByVal angulo As Double)
		Dim r As Double
		Dim alfa As Double
		Dim beta As Double
		Dim p_ret As New punto3d
		p_ret.x = p__.x
		p_ret.y = p__.y
		p_ret.z = p__.z

		If angulo = 0 Then
			Return p_ret
		End If
		If p_ret.x = 0 And p_ret.z = 0 Then
			Return p_ret
		End If


		' This is the radius in the xz plane, measured from (0,y,0); the angle is taken from x
		' toward z.
		r = funciones.distancia3d(p_ret.x, p_ret.y, p_ret.z, 0, p_ret.y, 0)


		alfa = Math.Atan2(p_ret.z, p_ret.x)
		beta = alfa + funciones.radian(angulo)
		p_ret.x = (r * Math.Cos(beta))
		p_ret.z = (r * Math.Sin(beta))
		Return p_ret
	End Function
	'*** Rota un punto 3d en el eje x
	Public Shared Function rotar_en_x(ByVal p__ As punto3d, ByVal angulo As Double)
		Dim r As Double
		Dim alfa As Double
		Dim beta As Double
		Dim p_ret As New punto3d
		p_ret.x = p__.x
		p_ret.y = p__.y
		p_ret.z = p__.z

		If angulo = 0 Then
			Return p_ret
		End If
		If p_ret.y = 0 And p_ret.z = 0 Then
			Return p_ret
		End If

		r = funciones.distancia3d(p_ret.x, p_ret.y, p_ret.z, p_ret.x, 0, 0)

		alfa = Math.Atan2(p_ret.z, p_ret.y)
		' Here the angle is subtracted, the opposite sense to the other two rotations; e.g.
		' (0,1,0) by 90 degrees gives about (0,0,-1).
		beta = alfa - funciones.radian(angulo)

		p_ret.y = (r * Math.Cos(beta))
		p_ret.z = (r * Math.Sin(beta))

		Return p_ret
	End Function

	''' <summary>
	''' All work is in Single. T is added to 273.15, so it is in Celsius. The coefficient is built
	''' from a classical term and an oxygen and a nitrogen relaxation term, then scaled by
	''' distancia.
	''' </summary>
	Public Shared Function atenuacion_por_aire(ByVal F As Single, ByVal T As Single, ByVal Humidity As Single, ByVal distancia As Single)
		Dim e, Theta, P, B, Kn, frO, frN As Single

		P = 101 'Presion Atmosférica Patm en Kpa.
		Kn = 273.15
		B = 2.718282 'Base del ln

		Dim T0, T_kelvin, Patm0, Theta0, PP, frnn As Single

		T0 = Kn + 20
		T_kelvin = Kn + T

		Theta = T_kelvin / T0
		Theta0 = Kn + 0.01 'Punto triple del agua T0 en kelvin.
		Patm0 = 101.325 'Presion Atmosférica Patm0 en en Kpa.
		PP = P / Patm0
		' frnn is a temperature-dependent saturation ratio; Humidity times frnn over the pressure
		' ratio gives e.
		frnn = 10 ^ (-6.8346 * (((Theta0 / T_kelvin))) ^ (1.261) + 4.6151)
		e = Humidity * (frnn / PP) 'Calculo de "e".
		' The oxygen and nitrogen relaxation frequencies rise with e, which moves where each
		' absorption term peaks.
		frO = PP * (24 + (40400 * e * (0.02 + e) / (0.391 + e)))

		frN = (PP / (Math.Sqrt(Theta))) * (9 + (280 * e * B ^ (-4.17 * ((Theta ^ (-1 / 3)) - 1))))  'Calculo de "N" para la dispersion.


		Dim a0 As Single = 1.84 * (10 ^ -11) / PP * Math.Sqrt(Theta)
		Dim a1, a2, a3 As Single
		' a1 and a2 are largest when F is near frO or frN; a0 grows with the square root of the
		' temperature ratio.
		a1 = 0.01275 * B ^ (-2239.1 / T_kelvin) * (frO + (F ^ 2) / frO) ^ (-1)
		a2 = 0.1068 * B ^ (-3352 / T_kelvin) * (frN + (F ^ 2) / frN) ^ (-1)

		' The factor 20·log10(B), about 8.686, converts nepers to decibels before multiplying by
		' distancia.
		a3 = 20 * Math.Log10(B) * F ^ 2 * (a0 + (Theta ^ (-5 / 2)) * (a1 + a2))
		a3 = a3 * distancia
		' The value is negated so the result reads as a loss to add to a level.
		Return -a3
	End Function

End Class
