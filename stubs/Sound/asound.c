/* Stand-in for the till's sound card: the ALSA calls that Mono's sound player (Mono.Audio.AlsaDevice,
 * behind My.Computer.Audio.Play) makes, with the argument sizes that it declares. Every call succeeds and
 * nothing is played, so a sound ends at once. Why a library: Mono loads "libasound.so.2" for those calls;
 * with no sound card it falls back to a device that never finishes a sound (a core stays busy), and the
 * real library, given a device, writes 8-byte frame counts where Mono passes 4-byte ones. run.sh, .ci/run
 * and the README's test command put the folder that holds this library first on LD_LIBRARY_PATH. */
#include <stdlib.h>

int snd_pcm_open(void **pcm, const char *name, int stream, int mode) {
    if (!pcm) return -22;
    *pcm = calloc(1, 16);
    return *pcm ? 0 : -12;
}
int snd_pcm_close(void *pcm) { free(pcm); return 0; }
int snd_pcm_drain(void *pcm) { return 0; }
int snd_pcm_prepare(void *pcm) { return 0; }
int snd_pcm_state(void *pcm) { return 2; /* SND_PCM_STATE_PREPARED */ }
int snd_pcm_writei(void *pcm, const void *buffer, int frames) { return frames; }
int snd_pcm_set_params(void *pcm, int format, int access, int channels, int rate, int resample, int latency) { return 0; }

int snd_pcm_hw_params_malloc(void **params) { *params = calloc(1, 64); return *params ? 0 : -12; }
void snd_pcm_hw_params_free(void *params) { free(params); }
int snd_pcm_hw_params(void *pcm, void *params) { return 0; }
int snd_pcm_hw_params_any(void *pcm, void *params) { return 0; }
int snd_pcm_hw_params_set_access(void *pcm, void *params, int access) { return 0; }
int snd_pcm_hw_params_set_format(void *pcm, void *params, int format) { return 0; }
int snd_pcm_hw_params_set_channels(void *pcm, void *params, unsigned channels) { return 0; }
int snd_pcm_hw_params_set_rate_near(void *pcm, void *params, unsigned *rate, int *dir) { if (dir) *dir = 0; return 0; }
int snd_pcm_hw_params_set_period_time_near(void *pcm, void *params, unsigned *us, int *dir) { if (dir) *dir = 0; return 0; }
int snd_pcm_hw_params_set_buffer_time_near(void *pcm, void *params, unsigned *us, int *dir) { if (dir) *dir = 0; return 0; }
int snd_pcm_hw_params_set_buffer_size_near(void *pcm, void *params, unsigned *frames) { if (frames && !*frames) *frames = 4096; return 0; }
int snd_pcm_hw_params_get_buffer_time_max(void *params, unsigned *us, int *dir) { if (us) *us = 500000; if (dir) *dir = 0; return 0; }
int snd_pcm_hw_params_get_period_size(void *params, unsigned *frames, int *dir) { if (frames) *frames = 1024; if (dir) *dir = 0; return 0; }
int snd_pcm_hw_params_get_buffer_size(void *params, unsigned *frames) { if (frames) *frames = 4096; return 0; }

int snd_pcm_sw_params_malloc(void **params) { *params = calloc(1, 64); return *params ? 0 : -12; }
void snd_pcm_sw_params_free(void *params) { free(params); }
int snd_pcm_sw_params(void *pcm, void *params) { return 0; }
int snd_pcm_sw_params_current(void *pcm, void *params) { return 0; }
int snd_pcm_sw_params_set_avail_min(void *pcm, void *params, unsigned frames) { return 0; }
int snd_pcm_sw_params_set_start_threshold(void *pcm, void *params, unsigned frames) { return 0; }
