Imports System
Imports System.Reflection

'
' La información general sobre un ensamblado se controla a través del siguiente
' conjunto de atributos. Cambie estos atributos para modificar la información
' asociada a un ensamblado.
'
' Revisar los valores de los atributos del ensamblado

<Assembly: AssemblyTitle("")> 
<Assembly: AssemblyDescription("")> 
<Assembly: AssemblyCompany("")> 
<Assembly: AssemblyProduct("")> 
<Assembly: AssemblyCopyright("")> 
<Assembly: AssemblyTrademark("")> 
<Assembly: CLSCompliant(True)> 


'
' Información de versión para un ensamblado compuesto por las cuatro partes siguientes:
'
'      Versión principal
'      Versión secundaria 
'      Número de compilación
'      Revisión
'
' Puede especificar todos los valores o usar los valores predeterminados de los números de compilación
' y de revisión utilizando el carácter '*' como se indica a continuación:

<Assembly: AssemblyVersion("1.0.*")> 

'
' Para firmar el ensamblado, debe especificar la clave que se debe usar.
' Vea la documentación de Microsoft .NET Framework para obtener más información sobre
' la firma de ensamblados.
'
' Utilice los siguientes atributos para controlar la clave que se usa para firmar.
'
' Es posible:
' (*) Especificar la clave que se usará (El atributo KeyFile).
' (*) Especificar el contenedor de claves a partir del cual se obtendrá la clave
'     (El atributo KeyName).
' (*) Retrasar la firma del ensamblado (El atributo DelaySign).
'
' Si no especifica ningún atributo, el ensamblado no estará firmado.
'
' Para indicar a Visual Studio que firme el ensamblado utilizando un archivo especificado:
' (*) Incluya el nombre del archivo de claves en el proyecto
'     El archivo estará instalado en el directorio de salida del proyecto.
' (*) Establezca el valor AssemblyKeyFile como se indica a continuación:
<Assembly: AssemblyKeyFile("")> 
' (*) Establezca el valor AssemblyKeyName como se indica a continuación:
<Assembly: AssemblyKeyName("")> 
