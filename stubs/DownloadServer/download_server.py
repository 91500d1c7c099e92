#!/usr/bin/env python3
"""Stand-in for the download servers the Studys installers (003 and 005) read from.

The real servers (the template site and Microsoft's download centre) can't be had here.
This script builds the archives the installers ask for, with blank placeholder files,
and two placeholder .msi files, in one folder, then serves that folder over HTTP on
127.0.0.1 with python3's http.server.

  python3 download_server.py [--port N] [--dir FOLDER]

Port 0 (the default) takes a free port. The first line printed is the base address,
e.g. http://127.0.0.1:8765/ : point the installers' settings at it (adresseInternet / URL
= that address, the two .msi settings = that address followed by the .msi name).
"""
import argparse
import functools
import http.server
import os
import sys
import tempfile
import zipfile

# (archive name, template file name inside it, add-on folder) as the installers' code gives them.
ARCHIVES = []
for version in ('2007', '2010', '2016', '2010sv', '2016sv'):
    modele = version.replace('sv', 'SV')
    ARCHIVES.append(('studys_lycee' + version, 'studys_Lycee' + modele + '.dotm', 'StudysPlusLycee'))
    ARCHIVES.append(('studys_primaire' + version, 'studys_primaire' + modele + '.dotm', 'StudysPlus'))
    ARCHIVES.append(('studys_college' + version, 'studys_college' + modele + '.dotm', 'StudysPlus'))
for version in ('2007', '2010', '2016'):
    ARCHIVES.append(('studys_adaptateur' + version, 'studys_adaptateur' + version + '.dotm', 'StudysPlus'))

MSI = ('SpeechPlatformRuntime.msi', 'MSSpeech_TTS_fr-FR_Hortense.msi')


def construire(dossier):
    """Writes <nom>.zip (holding <nom>/<dossier Plus>/... and <nom>/<modèle>.dotm) and the .msi files."""
    os.makedirs(dossier, exist_ok=True)
    for nom, modele, plus in ARCHIVES:
        with zipfile.ZipFile(os.path.join(dossier, nom + '.zip'), 'w', zipfile.ZIP_DEFLATED) as archive:
            archive.writestr(nom + '/' + plus + '/' + plus + '.txt', 'placeholder ' + plus + '\n')
            archive.writestr(nom + '/' + modele, 'placeholder ' + modele + '\n')
    for nom in MSI:
        with open(os.path.join(dossier, nom), 'w') as fichier:
            fichier.write('placeholder ' + nom + '\n')


def main():
    parser = argparse.ArgumentParser(description=__doc__.splitlines()[0])
    parser.add_argument('--port', type=int, default=0)
    parser.add_argument('--dir', default=None)
    args = parser.parse_args()
    dossier = args.dir or tempfile.mkdtemp(prefix='studys_download_')
    construire(dossier)
    handler = functools.partial(http.server.SimpleHTTPRequestHandler, directory=dossier)
    serveur = http.server.ThreadingHTTPServer(('127.0.0.1', args.port), handler)
    print('http://127.0.0.1:%d/' % serveur.server_address[1], flush=True)
    print('serving ' + dossier, file=sys.stderr, flush=True)
    try:
        serveur.serve_forever()
    except KeyboardInterrupt:
        pass


if __name__ == '__main__':
    main()
