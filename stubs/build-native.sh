#!/usr/bin/env bash
# Builds the native stand-ins of stubs/ (none yet).
set -euo pipefail
