' Holds one document record as private fields, each an SqlTypes value so that every column can
' carry database NULL as well as a real value, and exposes each field through a public read/write
' property. Data enters only through the setters and leaves only through the getters. No property
' reads or changes another field, so properties can be set in any order. The only rule enforced is
' that sDokumentid refuses Null. With Option Strict Off, callers may assign these properties
' straight to Integer, String, Boolean or Date variables, and that narrowing conversion throws
' when the value is Null.
Option Strict Off
Option Explicit On


Imports System.Data.SqlTypes


Namespace edokadb
''' <summary>
''' Adds only fields and properties to clsDBInteractionBase. It overrides nothing and calls no base
''' member.
''' </summary>
Public Class clsDokument
	Inherits clsDBInteractionBase


	''' <summary>
	''' A field that is never assigned keeps its type's default, which for SqlString, SqlInt32,
	''' SqlBoolean and SqlDateTime is Null rather than a blank, zero, False or a minimum date. A new
	''' instance therefore reads Null from every property until a value is assigned, and that
	''' includes sDokumentid even though its setter rejects Null.
	''' </summary>
	Private m_sDokumentid As SqlString
	Private m_iMitarbeiternr As SqlInt32
	''' <summary>
	''' m_iMitarbeiternr and m_iMitarbeiternr1 are independent fields with their own properties, so
	''' writing one never updates the other.
	''' </summary>
	Private m_iMitarbeiternr1 As SqlInt32
	Private m_iNrpar00 As SqlInt32
	''' <summary>
	''' m_sDokumentidn is separate from m_sDokumentid and, unlike it, accepts Null through its
	''' setter.
	''' </summary>
	Private m_sDokumentidn As SqlString
	Private m_sDokumentname As SqlString
	Private m_iErsteller As SqlInt32
	Private m_iErstellerteam As SqlInt32
	''' <summary>
	''' SqlDateTime covers a narrower range than DateTime and stores times in steps of about 3.33
	''' milliseconds. A DateTime read back from any of the date fields may therefore differ slightly
	''' from the one that was converted in.
	''' </summary>
	Private m_daErstelltam As SqlDateTime
	Private m_iMutierer As SqlInt32
	''' <summary>
	''' m_iMutierertieam and m_iMutiererteam further down are two distinct fields behind two
	''' properties, so a value written through one is not visible through the other.
	''' </summary>
	Private m_iMutierertieam As SqlInt32
	Private m_daMutiertam As SqlDateTime
	Private m_sSpeicherort As SqlString
	''' <summary>
	''' The SqlBoolean fields have three states: True, False and Null. IsTrue and IsFalse both
	''' return False on Null, so test those instead of converting to Boolean, because that
	''' conversion throws on Null.
	''' </summary>
	Private m_bGesperrt As SqlBoolean
	Private m_iGesperrt_durch As SqlInt32
	Private m_daGesperrtam As SqlDateTime
	Private m_sBezeichnung As SqlString
	Private m_sBemerkung As SqlString
	Private m_bAuserstuebernahme As SqlBoolean
	Private m_iDokumenttypnr As SqlInt32
	Private m_bUnvollstaendig As SqlBoolean
	Private m_sBemerkunguvm As SqlString
	Private m_bBereit_zur_archivierung As SqlBoolean
	Private m_bAusgangsarchiviert As SqlBoolean
	Private m_daDatum_ausgangsarchivierung As SqlDateTime
	Private m_iMa_ausgangsarchivierung As SqlInt32
	Private m_bZu_retournieren As SqlBoolean
	Private m_bEingangsarchiviert As SqlBoolean
	Private m_daDatum_eingangsarchivierung As SqlDateTime
	Private m_iMa_eingangsarchivierung As SqlInt32
	Private m_iStatus_edoka_batch_ausgang As SqlInt32
	Private m_iStatus_edoka_batch_eingang As SqlInt32
	Private m_sLoeschgrund As SqlString
	Private m_iColdstatus As SqlInt32
	Private m_sVersandadresse As SqlString
	Private m_iBarcodenr As SqlInt32
	Private m_sColddokumentid As SqlString
	Private m_bAmsdokument As SqlBoolean
	Private m_iVerantwortlich As SqlInt32
	Private m_iZustaendiger As SqlInt32
	Private m_iUnterschriftlinks As SqlInt32
	Private m_iUnterschriftrechts As SqlInt32
	Private m_iPostzustellung As SqlInt32
	Private m_bAktiv As SqlBoolean
	Private m_iStatusnr As SqlInt32
	Private m_bZustaendig_kube As SqlBoolean
	Private m_sZustelladresse As SqlString
	Private m_bVertraulich As SqlBoolean
	Private m_daErstellungsdatum As SqlDateTime
	Private m_daArchivierungsdatum As SqlDateTime
	Private m_daTermin As SqlDateTime
	Private m_iMutiererteam As SqlInt32
	Private m_sAnredezustelladresse As SqlString
	Private m_iDokdurchkubeweitergegeben As SqlInt32
	Private m_iBck As SqlInt32
	Private m_iBearbeitungszeit_in_minuten As SqlInt32
	Private m_iMonierung_in_tagen As SqlInt32
	Private m_iAufbewahrung_elektronisch As SqlInt32
	Private m_iAufbewahrung_phaysisch As SqlInt32
	Private m_iIn_edoka_datenbank As SqlInt32
	Private m_iBearbeitung_nach_abschluss As SqlInt32
	Private m_sColdfolder As SqlString
	Private m_sColdschema As SqlString
	Private m_daErinnerungam As SqlDateTime
	Private m_sFANummer1 As SqlString
	Private m_sFANummer2 As SqlString
	Private m_bFapartnerwechsel As SqlBoolean
	Private m_bFAStatuswechsel As SqlBoolean
	Private m_bFAVerantwortlicherwechsel As SqlBoolean
	Private m_sBedRDokumentid As SqlString
	Private m_bBedRRetourniert As SqlBoolean
	Private m_iBRVernichtungnachTagen As SqlInt32
	Private m_bOfficedokumentgeloescht As SqlBoolean
	Private m_sFanummer3 As SqlString
	Private m_sVvnr As SqlString
	Private m_iAnzeigeStatus As SqlInt32
	Private m_bBl_scan As SqlBoolean
	Private m_bBldossier As SqlBoolean

	Public Property sDokumentid() As SqlString
		Get
			' Assigning to the property's own name inside the getter sets its return value; it
			' does not call the setter or recurse.
			sDokumentid = m_sDokumentid
		End Get
		Set(ByVal Value As SqlString)
      ' The guard runs before the assignment, so a Null value raises ArgumentOutOfRangeException
      ' and leaves the previous id in place. Any non-Null string is accepted, with no length or
      ' format check.
      If Value.IsNull Then Throw New System.ArgumentOutOfRangeException("sDokumentid", "sDokumentid can't be NULL")
			m_sDokumentid = Value
		End Set
	End Property

	''' <summary>
	''' For the SqlInt32 properties, Null and 0 are different values, and the setter stores either
	''' one without checking a range.
	''' </summary>
	Public Property iMitarbeiternr() As SqlInt32
		Get
			iMitarbeiternr = m_iMitarbeiternr
		End Get
		Set(ByVal Value As SqlInt32)
			m_iMitarbeiternr = Value
		End Set
	End Property

	Public Property iMitarbeiternr1() As SqlInt32
		Get
			iMitarbeiternr1 = m_iMitarbeiternr1
		End Get
		Set(ByVal Value As SqlInt32)
			m_iMitarbeiternr1 = Value
		End Set
	End Property

	Public Property iNrpar00() As SqlInt32
		Get
			iNrpar00 = m_iNrpar00
		End Get
		Set(ByVal Value As SqlInt32)
			m_iNrpar00 = Value
		End Set
	End Property

	Public Property sDokumentidn() As SqlString
		Get
			sDokumentidn = m_sDokumentidn
		End Get
		Set(ByVal Value As SqlString)
			m_sDokumentidn = Value
		End Set
	End Property

	''' <summary>
	''' The equality operator on SqlString returns a SqlBoolean, which is Null when either side is
	''' Null. Comparing an unset sDokumentname with a literal therefore gives Null, not False.
	''' </summary>
	Public Property sDokumentname() As SqlString
		Get
			sDokumentname = m_sDokumentname
		End Get
		Set(ByVal Value As SqlString)
			m_sDokumentname = Value
		End Set
	End Property

	Public Property iErsteller() As SqlInt32
		Get
			iErsteller = m_iErsteller
		End Get
		Set(ByVal Value As SqlInt32)
			m_iErsteller = Value
		End Set
	End Property

	Public Property iErstellerteam() As SqlInt32
		Get
			iErstellerteam = m_iErstellerteam
		End Get
		Set(ByVal Value As SqlInt32)
			m_iErstellerteam = Value
		End Set
	End Property

	''' <summary>
	''' Converting a DateTime earlier than SqlDateTime's minimum fails at the caller's conversion,
	''' before this setter runs, so no out-of-range date can reach the field.
	''' </summary>
	Public Property daErstelltam() As SqlDateTime
		Get
			daErstelltam = m_daErstelltam
		End Get
		Set(ByVal Value As SqlDateTime)
			m_daErstelltam = Value
		End Set
	End Property

	Public Property iMutierer() As SqlInt32
		Get
			iMutierer = m_iMutierer
		End Get
		Set(ByVal Value As SqlInt32)
			m_iMutierer = Value
		End Set
	End Property

	Public Property iMutierertieam() As SqlInt32
		Get
			iMutierertieam = m_iMutierertieam
		End Get
		Set(ByVal Value As SqlInt32)
			m_iMutierertieam = Value
		End Set
	End Property

	Public Property daMutiertam() As SqlDateTime
		Get
			daMutiertam = m_daMutiertam
		End Get
		Set(ByVal Value As SqlDateTime)
			m_daMutiertam = Value
		End Set
	End Property

	Public Property sSpeicherort() As SqlString
		Get
			sSpeicherort = m_sSpeicherort
		End Get
		Set(ByVal Value As SqlString)
			m_sSpeicherort = Value
		End Set
	End Property

	''' <summary>
	''' bGesperrt, iGesperrt_durch and daGesperrtam are stored independently, and the class does not
	''' keep them consistent. A caller that sets bGesperrt must set the lock owner and the lock time
	''' itself.
	''' </summary>
	Public Property bGesperrt() As SqlBoolean
		Get
			bGesperrt = m_bGesperrt
		End Get
		Set(ByVal Value As SqlBoolean)
			m_bGesperrt = Value
		End Set
	End Property

	Public Property iGesperrt_durch() As SqlInt32
		Get
			iGesperrt_durch = m_iGesperrt_durch
		End Get
		Set(ByVal Value As SqlInt32)
			m_iGesperrt_durch = Value
		End Set
	End Property

	Public Property daGesperrtam() As SqlDateTime
		Get
			daGesperrtam = m_daGesperrtam
		End Get
		Set(ByVal Value As SqlDateTime)
			m_daGesperrtam = Value
		End Set
	End Property

	Public Property sBezeichnung() As SqlString
		Get
			sBezeichnung = m_sBezeichnung
		End Get
		Set(ByVal Value As SqlString)
			m_sBezeichnung = Value
		End Set
	End Property

	Public Property sBemerkung() As SqlString
		Get
			sBemerkung = m_sBemerkung
		End Get
		Set(ByVal Value As SqlString)
			m_sBemerkung = Value
		End Set
	End Property

	Public Property bAuserstuebernahme() As SqlBoolean
		Get
			bAuserstuebernahme = m_bAuserstuebernahme
		End Get
		Set(ByVal Value As SqlBoolean)
			m_bAuserstuebernahme = Value
		End Set
	End Property

	Public Property iDokumenttypnr() As SqlInt32
		Get
			iDokumenttypnr = m_iDokumenttypnr
		End Get
		Set(ByVal Value As SqlInt32)
			m_iDokumenttypnr = Value
		End Set
	End Property

	Public Property bUnvollstaendig() As SqlBoolean
		Get
			bUnvollstaendig = m_bUnvollstaendig
		End Get
		Set(ByVal Value As SqlBoolean)
			m_bUnvollstaendig = Value
		End Set
	End Property

	Public Property sBemerkunguvm() As SqlString
		Get
			sBemerkunguvm = m_sBemerkunguvm
		End Get
		Set(ByVal Value As SqlString)
			m_sBemerkunguvm = Value
		End Set
	End Property

	Public Property bBereit_zur_archivierung() As SqlBoolean
		Get
			bBereit_zur_archivierung = m_bBereit_zur_archivierung
		End Get
		Set(ByVal Value As SqlBoolean)
			m_bBereit_zur_archivierung = Value
		End Set
	End Property

	''' <summary>
	''' bAusgangsarchiviert is likewise unconnected to daDatum_ausgangsarchivierung and
	''' iMa_ausgangsarchivierung. Setting the flag leaves the date and the worker number as they
	''' were.
	''' </summary>
	Public Property bAusgangsarchiviert() As SqlBoolean
		Get
			bAusgangsarchiviert = m_bAusgangsarchiviert
		End Get
		Set(ByVal Value As SqlBoolean)
			m_bAusgangsarchiviert = Value
		End Set
	End Property

	Public Property daDatum_ausgangsarchivierung() As SqlDateTime
		Get
			daDatum_ausgangsarchivierung = m_daDatum_ausgangsarchivierung
		End Get
		Set(ByVal Value As SqlDateTime)
			m_daDatum_ausgangsarchivierung = Value
		End Set
	End Property

	Public Property iMa_ausgangsarchivierung() As SqlInt32
		Get
			iMa_ausgangsarchivierung = m_iMa_ausgangsarchivierung
		End Get
		Set(ByVal Value As SqlInt32)
			m_iMa_ausgangsarchivierung = Value
		End Set
	End Property

	Public Property bZu_retournieren() As SqlBoolean
		Get
			bZu_retournieren = m_bZu_retournieren
		End Get
		Set(ByVal Value As SqlBoolean)
			m_bZu_retournieren = Value
		End Set
	End Property

	''' <summary>
	''' bEingangsarchiviert and its date and worker fields follow the same pattern as the outgoing
	''' archive fields and are also set one by one.
	''' </summary>
	Public Property bEingangsarchiviert() As SqlBoolean
		Get
			bEingangsarchiviert = m_bEingangsarchiviert
		End Get
		Set(ByVal Value As SqlBoolean)
			m_bEingangsarchiviert = Value
		End Set
	End Property

	Public Property daDatum_eingangsarchivierung() As SqlDateTime
		Get
			daDatum_eingangsarchivierung = m_daDatum_eingangsarchivierung
		End Get
		Set(ByVal Value As SqlDateTime)
			m_daDatum_eingangsarchivierung = Value
		End Set
	End Property

	Public Property iMa_eingangsarchivierung() As SqlInt32
		Get
			iMa_eingangsarchivierung = m_iMa_eingangsarchivierung
		End Get
		Set(ByVal Value As SqlInt32)
			m_iMa_eingangsarchivierung = Value
		End Set
	End Property

	Public Property iStatus_edoka_batch_ausgang() As SqlInt32
		Get
			iStatus_edoka_batch_ausgang = m_iStatus_edoka_batch_ausgang
		End Get
		Set(ByVal Value As SqlInt32)
			m_iStatus_edoka_batch_ausgang = Value
		End Set
	End Property

	Public Property iStatus_edoka_batch_eingang() As SqlInt32
		Get
			iStatus_edoka_batch_eingang = m_iStatus_edoka_batch_eingang
		End Get
		Set(ByVal Value As SqlInt32)
			m_iStatus_edoka_batch_eingang = Value
		End Set
	End Property

	Public Property sLoeschgrund() As SqlString
		Get
			sLoeschgrund = m_sLoeschgrund
		End Get
		Set(ByVal Value As SqlString)
			m_sLoeschgrund = Value
		End Set
	End Property

	''' <summary>
	''' iColdstatus is a plain code with no range check, so any Int32 or Null is stored unchanged.
	''' </summary>
	Public Property iColdstatus() As SqlInt32
		Get
			iColdstatus = m_iColdstatus
		End Get
		Set(ByVal Value As SqlInt32)
			m_iColdstatus = Value
		End Set
	End Property

	Public Property sVersandadresse() As SqlString
		Get
			sVersandadresse = m_sVersandadresse
		End Get
		Set(ByVal Value As SqlString)
			m_sVersandadresse = Value
		End Set
	End Property

	Public Property iBarcodenr() As SqlInt32
		Get
			iBarcodenr = m_iBarcodenr
		End Get
		Set(ByVal Value As SqlInt32)
			m_iBarcodenr = Value
		End Set
	End Property

	Public Property sColddokumentid() As SqlString
		Get
			sColddokumentid = m_sColddokumentid
		End Get
		Set(ByVal Value As SqlString)
			m_sColddokumentid = Value
		End Set
	End Property

	Public Property bAmsdokument() As SqlBoolean
		Get
			bAmsdokument = m_bAmsdokument
		End Get
		Set(ByVal Value As SqlBoolean)
			m_bAmsdokument = Value
		End Set
	End Property

	''' <summary>
	''' iVerantwortlich and iZustaendiger are separate values; nothing here makes them equal or
	''' different.
	''' </summary>
	Public Property iVerantwortlich() As SqlInt32
		Get
			iVerantwortlich = m_iVerantwortlich
		End Get
		Set(ByVal Value As SqlInt32)
			m_iVerantwortlich = Value
		End Set
	End Property

	Public Property iZustaendiger() As SqlInt32
		Get
			iZustaendiger = m_iZustaendiger
		End Get
		Set(ByVal Value As SqlInt32)
			m_iZustaendiger = Value
		End Set
	End Property

	Public Property iUnterschriftlinks() As SqlInt32
		Get
			iUnterschriftlinks = m_iUnterschriftlinks
		End Get
		Set(ByVal Value As SqlInt32)
			m_iUnterschriftlinks = Value
		End Set
	End Property

	Public Property iUnterschriftrechts() As SqlInt32
		Get
			iUnterschriftrechts = m_iUnterschriftrechts
		End Get
		Set(ByVal Value As SqlInt32)
			m_iUnterschriftrechts = Value
		End Set
	End Property

	Public Property iPostzustellung() As SqlInt32
		Get
			iPostzustellung = m_iPostzustellung
		End Get
		Set(ByVal Value As SqlInt32)
			m_iPostzustellung = Value
		End Set
	End Property

	Public Property bAktiv() As SqlBoolean
		Get
			bAktiv = m_bAktiv
		End Get
		Set(ByVal Value As SqlBoolean)
			m_bAktiv = Value
		End Set
	End Property

	Public Property iStatusnr() As SqlInt32
		Get
			iStatusnr = m_iStatusnr
		End Get
		Set(ByVal Value As SqlInt32)
			m_iStatusnr = Value
		End Set
	End Property

	Public Property bZustaendig_kube() As SqlBoolean
		Get
			bZustaendig_kube = m_bZustaendig_kube
		End Get
		Set(ByVal Value As SqlBoolean)
			m_bZustaendig_kube = Value
		End Set
	End Property

	Public Property sZustelladresse() As SqlString
		Get
			sZustelladresse = m_sZustelladresse
		End Get
		Set(ByVal Value As SqlString)
			m_sZustelladresse = Value
		End Set
	End Property

	Public Property bVertraulich() As SqlBoolean
		Get
			bVertraulich = m_bVertraulich
		End Get
		Set(ByVal Value As SqlBoolean)
			m_bVertraulich = Value
		End Set
	End Property

	''' <summary>
	''' daErstellungsdatum is a separate field from daErstelltam, and setting one leaves the other
	''' Null or unchanged.
	''' </summary>
	Public Property daErstellungsdatum() As SqlDateTime
		Get
			daErstellungsdatum = m_daErstellungsdatum
		End Get
		Set(ByVal Value As SqlDateTime)
			m_daErstellungsdatum = Value
		End Set
	End Property

	Public Property daArchivierungsdatum() As SqlDateTime
		Get
			daArchivierungsdatum = m_daArchivierungsdatum
		End Get
		Set(ByVal Value As SqlDateTime)
			m_daArchivierungsdatum = Value
		End Set
	End Property

	Public Property daTermin() As SqlDateTime
		Get
			daTermin = m_daTermin
		End Get
		Set(ByVal Value As SqlDateTime)
			m_daTermin = Value
		End Set
	End Property

	''' <summary>
	''' iMutiererteam is not linked to iMutierertieam above, so code that reads one after writing
	''' the other sees the old value.
	''' </summary>
	Public Property iMutiererteam() As SqlInt32
		Get
			iMutiererteam = m_iMutiererteam
		End Get
		Set(ByVal Value As SqlInt32)
			m_iMutiererteam = Value
		End Set
	End Property

	Public Property sAnredezustelladresse() As SqlString
		Get
			sAnredezustelladresse = m_sAnredezustelladresse
		End Get
		Set(ByVal Value As SqlString)
			m_sAnredezustelladresse = Value
		End Set
	End Property

	Public Property iDokdurchkubeweitergegeben() As SqlInt32
		Get
			iDokdurchkubeweitergegeben = m_iDokdurchkubeweitergegeben
		End Get
		Set(ByVal Value As SqlInt32)
			m_iDokdurchkubeweitergegeben = Value
		End Set
	End Property

	Public Property iBck() As SqlInt32
		Get
			iBck = m_iBck
		End Get
		Set(ByVal Value As SqlInt32)
			m_iBck = Value
		End Set
	End Property

	''' <summary>
	''' Arithmetic on SqlInt32 carries Null through and throws on overflow. For example, a Null
	''' iBearbeitungszeit_in_minuten plus 5 gives Null, while Int32.MaxValue plus 1 raises
	''' OverflowException instead of wrapping.
	''' </summary>
	Public Property iBearbeitungszeit_in_minuten() As SqlInt32
		Get
			iBearbeitungszeit_in_minuten = m_iBearbeitungszeit_in_minuten
		End Get
		Set(ByVal Value As SqlInt32)
			m_iBearbeitungszeit_in_minuten = Value
		End Set
	End Property

	''' <summary>
	''' Turning this day count into a date needs .Value or a narrowing conversion, and both throw
	''' SqlNullValueException when the count is Null, so check IsNull first.
	''' </summary>
	Public Property iMonierung_in_tagen() As SqlInt32
		Get
			iMonierung_in_tagen = m_iMonierung_in_tagen
		End Get
		Set(ByVal Value As SqlInt32)
			m_iMonierung_in_tagen = Value
		End Set
	End Property

	Public Property iAufbewahrung_elektronisch() As SqlInt32
		Get
			iAufbewahrung_elektronisch = m_iAufbewahrung_elektronisch
		End Get
		Set(ByVal Value As SqlInt32)
			m_iAufbewahrung_elektronisch = Value
		End Set
	End Property

	Public Property iAufbewahrung_phaysisch() As SqlInt32
		Get
			iAufbewahrung_phaysisch = m_iAufbewahrung_phaysisch
		End Get
		Set(ByVal Value As SqlInt32)
			m_iAufbewahrung_phaysisch = Value
		End Set
	End Property

	Public Property iIn_edoka_datenbank() As SqlInt32
		Get
			iIn_edoka_datenbank = m_iIn_edoka_datenbank
		End Get
		Set(ByVal Value As SqlInt32)
			m_iIn_edoka_datenbank = Value
		End Set
	End Property

	Public Property iBearbeitung_nach_abschluss() As SqlInt32
		Get
			iBearbeitung_nach_abschluss = m_iBearbeitung_nach_abschluss
		End Get
		Set(ByVal Value As SqlInt32)
			m_iBearbeitung_nach_abschluss = Value
		End Set
	End Property

	Public Property sColdfolder() As SqlString
		Get
			sColdfolder = m_sColdfolder
		End Get
		Set(ByVal Value As SqlString)
			m_sColdfolder = Value
		End Set
	End Property

	Public Property sColdschema() As SqlString
		Get
			sColdschema = m_sColdschema
		End Get
		Set(ByVal Value As SqlString)
			m_sColdschema = Value
		End Set
	End Property

	''' <summary>
	''' daErinnerungam is stored as given. Nothing compares it with daTermin or with the creation
	''' dates.
	''' </summary>
	Public Property daErinnerungam() As SqlDateTime
		Get
			daErinnerungam = m_daErinnerungam
		End Get
		Set(ByVal Value As SqlDateTime)
			m_daErinnerungam = Value
		End Set
	End Property

	''' <summary>
	''' sFANummer1, sFANummer2 and sFanummer3 further down are three independent strings, and none
	''' is checked against the others for duplicates.
	''' </summary>
	Public Property sFANummer1() As SqlString
		Get
			sFANummer1 = m_sFANummer1
		End Get
		Set(ByVal Value As SqlString)
			m_sFANummer1 = Value
		End Set
	End Property

	Public Property sFANummer2() As SqlString
		Get
			sFANummer2 = m_sFANummer2
		End Get
		Set(ByVal Value As SqlString)
			m_sFANummer2 = Value
		End Set
	End Property

	Public Property bFapartnerwechsel() As SqlBoolean
		Get
			bFapartnerwechsel = m_bFapartnerwechsel
		End Get
		Set(ByVal Value As SqlBoolean)
			m_bFapartnerwechsel = Value
		End Set
	End Property

	Public Property bFAStatuswechsel() As SqlBoolean
		Get
			bFAStatuswechsel = m_bFAStatuswechsel
		End Get
		Set(ByVal Value As SqlBoolean)
			m_bFAStatuswechsel = Value
		End Set
	End Property

	Public Property bFAVerantwortlicherwechsel() As SqlBoolean
		Get
			bFAVerantwortlicherwechsel = m_bFAVerantwortlicherwechsel
		End Get
		Set(ByVal Value As SqlBoolean)
			m_bFAVerantwortlicherwechsel = Value
		End Set
	End Property

	''' <summary>
	''' sBedRDokumentid is kept as a plain string with no check that it matches sDokumentid or any
	''' other id field.
	''' </summary>
	Public Property sBedRDokumentid() As SqlString
		Get
			sBedRDokumentid = m_sBedRDokumentid
		End Get
		Set(ByVal Value As SqlString)
			m_sBedRDokumentid = Value
		End Set
	End Property

	Public Property bBedRRetourniert() As SqlBoolean
		Get
			bBedRRetourniert = m_bBedRRetourniert
		End Get
		Set(ByVal Value As SqlBoolean)
			m_bBedRRetourniert = Value
		End Set
	End Property

	Public Property iBRVernichtungnachTagen() As SqlInt32
		Get
			iBRVernichtungnachTagen = m_iBRVernichtungnachTagen
		End Get
		Set(ByVal Value As SqlInt32)
			m_iBRVernichtungnachTagen = Value
		End Set
	End Property

	Public Property bOfficedokumentgeloescht() As SqlBoolean
		Get
			bOfficedokumentgeloescht = m_bOfficedokumentgeloescht
		End Get
		Set(ByVal Value As SqlBoolean)
			m_bOfficedokumentgeloescht = Value
		End Set
	End Property

	Public Property sFanummer3() As SqlString
		Get
			sFanummer3 = m_sFanummer3
		End Get
		Set(ByVal Value As SqlString)
			m_sFanummer3 = Value
		End Set
	End Property

	Public Property sVvnr() As SqlString
		Get
			sVvnr = m_sVvnr
		End Get
		Set(ByVal Value As SqlString)
			m_sVvnr = Value
		End Set
	End Property

	''' <summary>
	''' iAnzeigeStatus is a separate value from iStatusnr, and setting one does not change the
	''' other.
	''' </summary>
	Public Property iAnzeigeStatus() As SqlInt32
		Get
			iAnzeigeStatus = m_iAnzeigeStatus
		End Get
		Set(ByVal Value As SqlInt32)
			m_iAnzeigeStatus = Value
		End Set
	End Property

	Public Property bBl_scan() As SqlBoolean
		Get
			bBl_scan = m_bBl_scan
		End Get
		Set(ByVal Value As SqlBoolean)
			m_bBl_scan = Value
		End Set
	End Property

	''' <summary>
	''' Like every other setter except sDokumentid, this one accepts Null and stores it without
	''' further checks.
	''' </summary>
	Public Property bBldossier() As SqlBoolean
		Get
			bBldossier = m_bBldossier
		End Get
		Set(ByVal Value As SqlBoolean)
			m_bBldossier = Value
		End Set
	End Property

End Class
End Namespace
