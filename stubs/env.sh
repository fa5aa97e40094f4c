# Environment the program and its tests need under Mono (sourced by start.sh and test.sh).
export MONO_IOMAP=all
# The program reads dates and numbers of the German quote sites with the current culture.
export LANG=de_DE.UTF-8
# gss-ntlmssp answers Integrated Security logins from this file; the SQL Server stand-in ignores the token.
mkdir -p "${XDG_RUNTIME_DIR:-/tmp}/qc1x"
export NTLM_USER_FILE="${XDG_RUNTIME_DIR:-/tmp}/qc1x/ntlm_user"
[ -f "$NTLM_USER_FILE" ] || echo "QC:$(id -un):qc" > "$NTLM_USER_FILE"
