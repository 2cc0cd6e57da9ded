' Fills the label with the car's previous maintenance, read from the first row a stored procedure
' returns for the work order.
Imports soldaro.device.client.outgoingData

Public Class ctrlPrevToInfo

    Sub SetNaryad(ByVal n As WorkNaryad)
        Dim r = PublicData.Session.ExecuteReader($"exec dbo.work_GetPreviousTO {n.ID}", False, Nothing)
        If (r.Read()) Then
            ' A null date means there was no earlier maintenance, and the sale date then picks the
            ' message.
            If IsDBNull(r("date")) Then
                If Not IsDBNull(r("saled")) Then
                    ' Month boundaries are counted, so a 31 Jan sale and a 1 Feb order give 1.
                    lblPrevTo.Text = $"автомобиль еще не проходил ТО с момента продажи <b>{r("saled"):d}</b> (<b>{DateDiff(DateInterval.Month, CDate(r("saled")), n.Created)}</b> мес. назад)"
                Else
                    lblPrevTo.Text = "еще автомобиль не проходил ТО (<b>не наш клиент автосалона</b>)"
                End If
            Else
                lblPrevTo.Text = $"{r("desc")} пройдено {r("date"):d} (<b>{r("diff"):0.0}</b> мес. назад) на пробеге <b>{r("run")}</b>"
            End If
        Else
            lblPrevTo.Text = "нет данных"
        End If
        r.Close()
    End Sub

End Class
