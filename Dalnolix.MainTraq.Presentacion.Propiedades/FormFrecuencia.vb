' Dialog that defines one frequency for a machine: accepting validates the name and value, then
' builds a Frecuencia whose value goes into Orden when it depends on RPM or into Constante
' otherwise. When the machine already exists, the frequency is inserted at once through
' FrecuenciaService. Otherwise the dialog just closes with OK, and the caller reads the object
' from the Frecuencia property.
Option Strict On
Option Explicit On 
Imports Dalnolix.MainTraq.Entity
Imports Dalnolix.MainTraq.Service
Imports System.ComponentModel

Public Class FormFrecuencia
    Inherits System.Windows.Forms.Form

    Private Frec As Frecuencia
    Private Maquina As Integer
    ''' <summary>
    ''' Decides whether accepting saves the frequency immediately or only returns it to the caller.
    ''' </summary>
    Private MaquinaCreada As Boolean
#Region " Windows Form Designer generated code "

    Public Sub New(ByVal Maquina As Integer, ByVal MaquinaCreada As Boolean)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.Maquina = Maquina
        Me.MaquinaCreada = MaquinaCreada
    End Sub

#End Region

    Private Sub B_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Aceptar.Click
        If TB_Nombre.Text.Length = 0 Then
            MsgService.ShowMsg("AsignarNombreFrecuencia", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation)
        ElseIf NB_Valor.Value < 0 Then
            If CB_DepRPM.Checked Then
                MsgService.ShowMsg("AsignarOrdenFrecuencia", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation)
            Else
                MsgService.ShowMsg("AsignarValorFrecuencia", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation)
            End If
        Else
            ' A new object is built on each accept, so a retry after a failed insert does not
            ' reuse the previous one.
            Frec = New Frecuencia
            If CB_DepRPM.Checked Then
                Frec.Constante = 0
                Frec.Orden = NB_Valor.Value
            Else
                Frec.Constante = NB_Valor.Value
                Frec.Orden = 0
            End If
            Frec.Nombre = TB_Nombre.Text
            Frec.RpmDependiente = CB_DepRPM.Checked
            Frec.Maquina = Maquina
            If MaquinaCreada Then
                Try
                    FrecuenciaService.InsertFrecuencia(Frec)
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                Catch ex As Exception
                    ' Answering Yes leaves DialogResult unset, so the dialog stays open for
                    ' another attempt; No closes it as Cancel.
                    If MsgService.ShowMsg("ErrorInsertFrecuenciaPregContinuar", vbCrLf, MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    End If
                End Try
            Else
                ' The machine is not saved yet, so the frequency is only handed back to the
                ' caller.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        End If
    End Sub
    ''' <summary>
    ''' Stays Nothing until an accept passes validation.
    ''' </summary>
    Public ReadOnly Property Frecuencia() As Dalnolix.MainTraq.Entity.Frecuencia
        Get
            Return Frec
        End Get
    End Property

  Private Sub CB_DepRPM_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_DepRPM.CheckedChanged
    ' Only the labels change here; the meaning of NB_Valor is decided at accept time from the same
    ' checkbox.
    If CB_DepRPM.Checked Then
      L_Orden.Text = MsgService.GetMsg("Orden")
      L_Unidad.Text = "X"
    Else
      L_Orden.Text = MsgService.GetMsg("Valor")
      L_Unidad.Text = "CPM"
    End If
  End Sub

  Private Sub FormFrecuencia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Panel1.Focus()
  End Sub

End Class
