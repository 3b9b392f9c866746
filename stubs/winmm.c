/* Stands in for winmm.dll (Windows only) under Mono: GameScreen's waveOutSetVolume and
   waveOutGetVolume. Keeps the volume it is given and hands it back. Mapped by the dllmap in
   src/App.config; built by src/BrasaDex.vbproj with gcc. */
static unsigned int volume = 0xFFFFFFFF;

unsigned int waveOutSetVolume(void *hwo, unsigned int dwVolume) { volume = dwVolume; return 0; }

unsigned int waveOutGetVolume(void *hwo, unsigned int *pdwVolume) { *pdwVolume = volume; return 0; }
