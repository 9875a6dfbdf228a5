#!/bin/sh
echo "step apyextract"
