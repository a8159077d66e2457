# Shared by the stand-ins below: Windows drive paths as they lie on this machine, a volume's
# figures, and the stand-ins' pause.

# A drive "X:" or "X:\", or "\", is the folder where cmd was started; a path "X:\name" is the file
# literally named so in that folder; anything else is a path as it is.
folder_of() {
  local start=${CMD_START:-$PWD}
  case $1 in
    [A-Za-z]: | [A-Za-z]:\\ | \\) echo "$start" ;;
    [A-Za-z]:\\*) echo "$start/$1" ;;
    *) echo "$1" ;;
  esac
}

# Sets FSTYPE, TOTAL_KB, FREE_KB and FILES (used inodes) for the volume that holds path $1.
read_volume() {
  local bsize blocks avail inodes ifree
  read -r FSTYPE bsize blocks avail inodes ifree < <(stat -f -c '%T %S %b %a %c %d' -- "$1" 2>/dev/null)
  [ -n "$FSTYPE" ] || return 1
  FSTYPE=${FSTYPE^^}
  TOTAL_KB=$((blocks * bsize / 1024))
  FREE_KB=$((avail * bsize / 1024))
  FILES=$((inodes - ifree))
}

# The stand-ins' pause between stages, in seconds: STUB_PAUSE, 0.3 when unset.
pause() { sleep "${STUB_PAUSE:-0.3}"; }
