Imports System
Imports System.Reflection
Imports System.Runtime.InteropServices

' Le informazioni generali relative a un assembly sono controllate dal seguente
' insieme di attributi. Modificare i valori di questi attributi per modificare le informazioni
' associate a un assembly.

' Controllare i valori degli attributi dell'assembly

<Assembly: AssemblyTitle("Intrastat 2019")>
<Assembly: AssemblyDescription("Elenchi riepilogativi INTRA-1 e INTRA-2 delle cessioni e degli acquisti intracomunitari, stampa dei modelli e file telematico SCAMBI.CEE.")>
<Assembly: AssemblyCompany("Studio Esempio Srl")>
<Assembly: AssemblyProduct("Intrastat 2019")>
<Assembly: AssemblyCopyright("Copyright Studio Esempio Srl")>
<Assembly: AssemblyTrademark("")>

<Assembly: ComVisible(False)>

'Se il progetto viene esposto a COM, il GUID seguente verrà utilizzato come ID della libreria dei tipi
<Assembly: Guid("5b8e2f0c-3d7a-4c1e-9a2b-6f4d8e1c7a30")>

' Le informazioni sulla versione di un assembly sono costituite dai seguenti quattro valori:
'
'      Versione principale
'      Versione secondaria
'      Numero di build
'      Revisione
'
<Assembly: AssemblyVersion("1.0.0.0")>
<Assembly: AssemblyFileVersion("1.0.0.0")>
