#!/usr/bin/env bash
# Stand-in for the 2D CAD that runs curtain_box.exe as an external transform. It is not the CAD:
# it only plays its part. It writes jwc_temp.txt (scales, text sizes, writing group and the two
# picked points ① and ②) into the folder that holds curtain_box.exe and curtain_box.dat, starts
# the program there under Mono and, once the dialog has closed, prints temp.txt, which the CAD
# would draw.
# Usage: stubs/cad.sh X1 Y1 X2 Y2 [FOLDER]   (FOLDER defaults to src/bin/Debug/net48)
set -e
[ $# -ge 4 ] || { echo "usage: $0 X1 Y1 X2 Y2 [FOLDER]" >&2; exit 2; }
cd "${5:-$(dirname "$0")/../src/bin/Debug/net48}"
rm -f temp.txt
cat > jwc_temp.txt <<END
hs 1 1 1 1 1 1 1 1 1 1 1 1 1 1 1 1
hcw 2 2.5 3 4 5 6 7 8 9 10
hch 2 2.5 3 4 5 6 7 8 9 10
hcd 0 0 0.5 0.5 0.5 0.5 0.5 0.5 0.5 0.5
lg0
hp1 $1 $2
hp2 $3 $4
END
mono curtain_box.exe
if [ -f temp.txt ]; then cat temp.txt; else echo "nothing was written (中止)"; fi
