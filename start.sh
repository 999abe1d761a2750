#!/bin/bash
# start.sh PROGRAM: starts MariaDB, the SQL Server stand-in and the licence stand-in when they are not
# running, builds the program, creates the database once (003 UPDATEDATABASE applies SQL_DATA to it),
# writes the local settings file beside the program when there is none, and runs it under Mono in hr-HR.
# PROGRAM: TELRAVO | Prodaja | PutniNalozi | GALTAREN | SOLROMEX | UPDATEDATABASE | MERLIN
set -euo pipefail
cd "$(dirname "$0")"
ROOT=$PWD
export MONO_IOMAP=all
declare -A PROJ=([TELRAVO]=006_TELRAVO/src/TELRAVO.vbproj [Prodaja]=011_ELTAREN/Prodaja/Prodaja.vbproj
  [PutniNalozi]=011_ELTAREN/PutniNalozi/PutniNalozi.vbproj [GALTAREN]=004_GALTAREN/src/GALTAREN.vbproj
  [SOLROMEX]=005_SOLROMEX/src/SOLROMEX.vbproj [UPDATEDATABASE]=003_UPDATEDATABASE/src/UPDATEDATABASE.vbproj
  [MERLIN]=001_MERLIN/src/MERLIN.vbproj)
P=${1:-}; [ -n "${PROJ[$P]:-}" ] || { echo "usage: $0 ${!PROJ[*]}" >&2; exit 2; }
DB=${PRODUX_DB_NAME:-telravo}
OUT=$ROOT/.run/$P

# without a database name: start-services.sh would create PRODUX_DB_NAME itself, and the check below would not see it as new
PROJECT_CONNECTION_STRING=$(PRODUX_DB_NAME= bash stubs/SqlServer/start-services.sh | sed -n 's/^PROJECT_CONNECTION_STRING=//p')
CONN=${PROJECT_CONNECTION_STRING/database=master/database=$DB}

# the licence and SMS stand-in on 127.0.0.1:18080 (the settings' web-service addresses)
if ! (exec 3<>/dev/tcp/127.0.0.1/18080) 2>/dev/null; then
  dotnet build stubs/LicenceService/LicenceService.csproj -nologo -v q -o .run/LicenceService >/dev/null
  nohup dotnet .run/LicenceService/LicenceService.dll 18080 .run/licence-service.jsonl >/dev/null 2>&1 &
fi

dotnet build "${PROJ[$P]}" -nologo -v q -o "$OUT" >/dev/null
dotnet build "${PROJ[UPDATEDATABASE]}" -nologo -v q -o .run/UPDATEDATABASE >/dev/null

# the database, once: created empty here, filled from SQL_DATA by 003 (press its start button)
NEW=$(csharp -r:System.Data.dll -e "
  var c = new System.Data.SqlClient.SqlConnection(\"${PROJECT_CONNECTION_STRING}\"); c.Open();
  var n = new System.Data.SqlClient.SqlCommand(\"select count(*) from sys.sysdatabases where name = '$DB'\", c).ExecuteScalar();
  if (System.Convert.ToInt32(n) == 0) { new System.Data.SqlClient.SqlCommand(\"create database [$DB]\", c).ExecuteNonQuery(); System.Console.Write(\"new\"); }")
if [ "$NEW" = new ] && [ "$P" != UPDATEDATABASE ]; then
  echo "start.sh: database $DB created; 003 UPDATEDATABASE opens now to apply SQL_DATA to it" >&2
  # 003's own start form, given this database's connection and the SQL_DATA beside it (its MAIN passes the saved settings)
  (cd .run/UPDATEDATABASE && MONO_PATH=$PWD LANG=hr_HR.UTF-8 LC_ALL=hr_HR.UTF-8 csharp -r:System.Windows.Forms.dll -r:UPDATEDATABASE.exe -r:DRATATO.dll \
    -e "new UPDATE_DATABASE.S_T_A_R_T_U__F_O_R_M(\"$CONN\", \"$PWD/SQL_DATA/\").ShowDialog();")
fi

# the local settings file the splash reads (G_ApplicationPath & G_ConfigFile), written by DRATATO's own code
if [ ! -f "$OUT/dux_postavke.set" ] && [ -f "$OUT/DRATATO.dll" ]; then
  csharp -r:"$OUT/DRATATO.dll" -r:System.Windows.Forms.dll -e "
    DRATATO.mod_Global.G_ApplicationPath = \"$OUT/\";
    DRATATO.mod_Global.G_Postavke_LOCAL = new DRATATO.BASE_Postavke_Local();
    DRATATO.mod_Global.G_Postavke_LOCAL.ConnectionString = \"$CONN\";
    DRATATO.mod_Global.G_Postavke_LOCAL.Save();"
fi

cd "$OUT"
# in hr-HR, the culture its files and numbers are written for (decimal comma); the services keep the machine's
exec env LANG=hr_HR.UTF-8 LC_ALL=hr_HR.UTF-8 mono "$(basename "${PROJ[$P]}" .vbproj).exe"
