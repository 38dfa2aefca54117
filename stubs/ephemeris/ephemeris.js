// Stand-in for the yearly ephemeris files (YYYY.N) that TaldeRa users download from an
// ephemeris site and copy into the program's ephemeris folder. Here the files are computed
// with the npm package astronomy-engine. It does all of the astronomy; this script only
// formats the output.
//
// Usage: node ephemeris.js OUTDIR [FIRSTYEAR LASTYEAR]   (default years 1919 to 2051)
//
// Each file has one header line, then one line per day from 1 Jan to 31 Dec:
//   cols 1-8   date as M/D/YY with leading zeros blanked (" 3/ 5/85", " 1/ 1/ 0")
//   col  9     blank
//   cols 10-78 ten 7-column fields (Sun Moon Mercury Venus Mars Jupiter Saturn Uranus
//              Neptune Pluto), each DDSgMM plus a separating blank: degree within the sign
//              (00-29), sign code, minutes (00-59), e.g. "29Pi58 00Ar01".
// Positions are apparent geocentric ecliptic longitudes for 12:00 UTC, measured along the
// true ecliptic from the true equinox of date (tropical zodiac). Minutes are rounded.
'use strict';
const fs = require('fs');
const path = require('path');
const Astronomy = require('astronomy-engine');

const BODIES = ['Sun', 'Moon', 'Mercury', 'Venus', 'Mars', 'Jupiter', 'Saturn', 'Uranus', 'Neptune', 'Pluto'];
const SIGNS = ['Ar', 'Ta', 'Ge', 'Cn', 'Le', 'Vi', 'Li', 'Sc', 'Sg', 'Cp', 'Aq', 'Pi'];
const HEADER = 'Date     Sun    Moon   Mercur Venus  Mars   Jupitr Saturn Uranus Neptun Pluto';

const pad0 = (n) => String(n).padStart(2, '0');
const padBlank = (n) => String(n).padStart(2, ' ');

// Longitude in degrees -> "DDSgMM", rounded to the nearest minute of arc.
function field(lon) {
  const totalMin = ((Math.round(lon * 60) % 21600) + 21600) % 21600;
  const inSign = totalMin % 1800;
  return pad0(Math.floor(inSign / 60)) + SIGNS[Math.floor(totalMin / 1800)] + pad0(inSign % 60);
}

function dayLine(year, month, day) {
  const time = Astronomy.MakeTime(new Date(Date.UTC(year, month - 1, day, 12, 0, 0)));
  // GeoVector gives the geocentric J2000 equatorial vector (light time, aberration corrected);
  // Ecliptic turns it into true ecliptic coordinates of date.
  const fields = BODIES.map((b) => field(Astronomy.Ecliptic(Astronomy.GeoVector(Astronomy.Body[b], time, true)).elon));
  const date = padBlank(month) + '/' + padBlank(day) + '/' + padBlank(year % 100);
  return date + ' ' + fields.join(' ');
}

function writeYear(outDir, year) {
  const lines = [HEADER];
  for (let d = new Date(Date.UTC(year, 0, 1)); d.getUTCFullYear() === year; d.setUTCDate(d.getUTCDate() + 1)) {
    lines.push(dayLine(year, d.getUTCMonth() + 1, d.getUTCDate()));
  }
  fs.writeFileSync(path.join(outDir, year + '.N'), lines.join('\n') + '\n');
}

function main(argv) {
  const outDir = argv[0];
  const first = argv.length > 1 ? Number(argv[1]) : 1919;
  const last = argv.length > 2 ? Number(argv[2]) : 2051;
  if (!outDir || argv.length === 2 || !Number.isInteger(first) || !Number.isInteger(last) || first < 1000 || last > 9999 || first > last) {
    console.error('Usage: node ephemeris.js OUTDIR [FIRSTYEAR LASTYEAR]');
    process.exit(2);
  }
  fs.mkdirSync(outDir, { recursive: true });
  for (let y = first; y <= last; y++) writeYear(outDir, y);
}

main(process.argv.slice(2));
